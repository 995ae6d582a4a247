<Serializable(), _
 Distech.Gpl.Model.Shapes.SinglePlatformRequirement("AdvancedMath"), _
 Distech.Gpl.Model.Shapes.SinglePlatformRequirement("AdvancedMath"), _
 Distech.Gpl.Model.Shapes.SinglePlatformRequirement("AdvancedMath"), _
 Distech.Gpl.Model.Shapes.SinglePlatformRequirement("AdvancedMath"), _
 Distech.Gpl.Model.Shapes.SinglePlatformRequirement("AdvancedMath"), _
 Distech.Gpl.Model.Shapes.SinglePlatformRequirement("AdvancedMath"), _
 Distech.Gpl.Model.Shapes.SinglePlatformRequirement("AdvancedMath")> _
Partial Public Class SACV16RDORSI
    Inherits Distech.Gpl.Model.Shapes.Blocks.CompositeBlock


    'This Is the name that will be displayed to the user
    Public Overrides ReadOnly Property ProgrammaticName As String
        Get
            Return "SACV 16RD OR SI"
        End Get
    End Property

    Protected Overrides Function InternalGetImage() As System.Drawing.Image
        Return My.Resources.SACV16RDORSI
    End Function

    Public Overrides ReadOnly Property Color As System.Drawing.Color
        Get
            ' Packed 32-bit ARGB value; it is negative because the alpha byte is above 127.
            Return System.Drawing.Color.FromArgb(-5658199)
        End Get
    End Property

    Public Overrides ReadOnly Property Category As Distech.Gpl.Model.Shapes.Blocks.BlockCategory
        Get
            Return CType(1000, Distech.Gpl.Model.Shapes.Blocks.BlockCategory)
        End Get
    End Property

    ''' <summary>
    ''' Browsable(False) keeps this text out of the property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Overrides ReadOnly Property ExtraInformation As String
        Get
            Return "Toolbox: Smart Air Control Valve v1.0"
        End Get
    End Property

    ''' <summary>
    ''' Constructor for the block.
    ''' A name that will be displayed should be given to the block
    ''' </summary>
    Public Sub New()

        CreateBlocks() 'Creates shapes and/or composite blocks that compose the composite block
        ' Set after CreateBlocks, and only for newly created blocks.
        Me.Width = 156
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
        ' The parameterless constructor does not run on deserialization, so the inner blocks must
        ' be built here too, or a loaded block would have none.
        CreateBlocks()

    End Sub

    Protected Overrides Sub CreateProperties()

    End Sub

End Class
