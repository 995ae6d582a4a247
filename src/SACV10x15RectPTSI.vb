' Defines a composite block whose fixed name, toolbox image, color, category and hidden
' extra-information text identify it in the toolbox. Both constructors build the inner blocks with
' CreateBlocks; only the parameterless one then narrows Width, and it adds no properties of its
' own.
Imports Distech.Gpl.Model.Shapes.Blocks
Imports System.Drawing

<System.Serializable()> _
<Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
Partial Public Class SACV10x15RectPTSI
    Inherits CompositeBlock

    ' PROPERTIES

    Public Overrides ReadOnly Property ProgrammaticName() As String
        Get
            Return "SACV 10x15 Rect PT SI"
        End Get
    End Property

    ''' <summary>
    ''' The image is read from the project's embedded resources, under the same name as the class.
    ''' </summary>
    Protected Overrides Function InternalGetImage() As Image
        Return My.Resources.SACV10x15RectPTSI
    End Function

    Public Overrides ReadOnly Property Color() As Color
        Get
            Return Color.FromArgb(-5658199)
        End Get
    End Property

    Public Overrides ReadOnly Property Category() As BlockCategory
        Get
            ' Casting an integer lets the category hold a value that need not match a named member
            ' of the BlockCategory enum.
            Return CType(1000, BlockCategory)
        End Get
    End Property

    ''' <summary>
    ''' Browsable(False) keeps this text out of property grids.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Overrides ReadOnly Property ExtraInformation() As String
        Get
            Return "Toolbox: Smart Air Control Valve v1.0"
        End Get
    End Property

    ' CONSTRUCTORS

    Public Sub New()
        ' The inner blocks are created before Width is assigned.
        CreateBlocks()
        ' Shrink default width because it's easier to re-stretch than to shrink
        Width = 156
    End Sub

    ''' <summary>
    ''' Used when the block is deserialized: the base restores the serialized state first, and then
    ''' CreateBlocks rebuilds the inner blocks; Width is not reassigned on this path.
    ''' </summary>
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
        CreateBlocks()
    End Sub

    ' INITIALIZE PARAMETERS

    Protected Overloads Overrides Sub CreateProperties()
    End Sub

End Class
