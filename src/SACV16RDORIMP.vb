' Defines a composite toolbox block with a fixed name, image, opaque gray color, category and
' hidden extra text, and builds its child blocks with CreateBlocks on both construction paths. The
' public constructor then sets a width of 156, while the deserialization constructor lets the base
' restore state first and rebuilds the children afterwards.
Imports System.ComponentModel
Imports System.Drawing
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Gpl.Model.Shapes.Properties

<Serializable()> _
<SinglePlatformRequirement("AdvancedMath")> _
<SinglePlatformRequirement("AdvancedMath")> _
<SinglePlatformRequirement("AdvancedMath")> _
<SinglePlatformRequirement("AdvancedMath")> _
<SinglePlatformRequirement("AdvancedMath")> _
<SinglePlatformRequirement("AdvancedMath")> _
<SinglePlatformRequirement("AdvancedMath")> _
Partial Public Class SACV16RDORIMP
    Inherits CompositeBlock

#Region " CompositeBlock "

    Public Overrides ReadOnly Property ProgrammaticName() As String
        Get
            Return "SACV 16RD OR IMP"
        End Get
    End Property

    Protected Overrides Function InternalGetImage() As Image
        Return My.Resources.Resources.SACV16RDORIMP
    End Function

    Public Overrides ReadOnly Property Color() As Color
        Get
            Return Color.FromArgb(&HFFA9A9A9)
        End Get
    End Property

    Public Overrides ReadOnly Property Category() As BlockCategory
        Get
            Return CType(1000, BlockCategory)
        End Get
    End Property

    ''' <summary>
    ''' Browsable(False) hides this text from designer property grids.
    ''' </summary>
    <Browsable(False)> _
    Public Overrides ReadOnly Property ExtraInformation() As String
        Get
            Return "Toolbox: Smart Air Control Valve v1.0"
        End Get
    End Property

#End Region

#Region " Composite "

    Public Sub New()
        CreateBlocks()
        Width = 156
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
        ' Runs after MyBase.New so the children are built once the base has read the serialized
        ' data, and unlike the public constructor it does not reassign Width.
        CreateBlocks()
    End Sub

    ''' <summary>
    ''' The empty body means this class creates no properties at its own level.
    ''' </summary>
    Protected Overrides Sub CreateProperties()
    End Sub

#End Region

End Class
