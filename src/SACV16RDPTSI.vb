' Defines a toolbox composite block with a fixed name, icon, opaque gray color, category and
' hidden toolbox label. Both constructors call CreateBlocks to build the child blocks, and only
' the default one also sets the width.
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports System.ComponentModel

<Serializable()>
<SinglePlatformRequirementAttribute("AdvancedMath")>
<SinglePlatformRequirementAttribute("AdvancedMath")>
<SinglePlatformRequirementAttribute("AdvancedMath")>
<SinglePlatformRequirementAttribute("AdvancedMath")>
<SinglePlatformRequirementAttribute("AdvancedMath")>
<SinglePlatformRequirementAttribute("AdvancedMath")>
<SinglePlatformRequirementAttribute("AdvancedMath")>
Partial Public Class SACV16RDPTSI
    Inherits CompositeBlock

    Public Overrides ReadOnly Property ProgrammaticName As String
        Get
            Return "SACV 16RD PT SI"
        End Get
    End Property

    Protected Overrides Function InternalGetImage() As System.Drawing.Image
        Return My.Resources.SACV16RDPTSI
    End Function

    Public Overrides ReadOnly Property Color As System.Drawing.Color
        Get
            ' The Integer packs alpha in its top byte, so FF makes the color fully opaque, and
            ' equal red, green and blue bytes give a neutral gray.
            Return System.Drawing.Color.FromArgb(&HFFA9A9A9)
        End Get
    End Property

    Public Overrides ReadOnly Property Category As BlockCategory
        Get
            ' CType converts 1000 to the enum without checking that a matching named member
            ' exists.
            Return CType(1000, BlockCategory)
        End Get
    End Property

    <Browsable(False)> _
    Public Overrides ReadOnly Property ExtraInformation As String
        Get
            Return "Toolbox: Smart Air Control Valve v1.0"
        End Get
    End Property

    ''' <summary>
    ''' The child blocks are built first, then the width is set to 156.
    ''' </summary>
    Public Sub New()
        CreateBlocks()
        Width = 156
        ' Needed width to be able to see all blocks
    End Sub

    ''' <summary>
    ''' Child blocks are rebuilt after the base class handles the serialized data, and Width is not
    ''' set here.
    ''' </summary>
    Protected Sub New(info As System.Runtime.Serialization.SerializationInfo, context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
        CreateBlocks()
    End Sub

    ''' <summary>
    ''' The empty body adds no properties.
    ''' </summary>
    Protected Overrides Sub CreateProperties()
    End Sub

End Class
