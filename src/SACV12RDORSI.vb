Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks

<Serializable()>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
Partial Public Class SACV12RDORSI
    Inherits CompositeBlock

    ''' <summary>
    ''' Fixed name for this block type; it does not depend on any instance state.
    ''' </summary>
    Public Overrides ReadOnly Property ProgrammaticName() As String
        Get
            Return "SACV 12RD OR SI"
        End Get
    End Property

    Protected Overrides Function InternalGetImage() As Image
        ' The picture comes from the embedded project resource of the same name.
        Return My.Resources.SACV12RDORSI
    End Function

    Public Overrides ReadOnly Property Color() As Color
        Get
            ' A mid grey: red, green and blue are each 169, at full opacity.
            Return Color.FromArgb(169, 169, 169)
        End Get
    End Property

    Public Overrides ReadOnly Property Category() As BlockCategory
        Get
            ' The integer 1000 is cast straight to BlockCategory instead of naming an enum member.
            Return CType(1000, BlockCategory)
        End Get
    End Property

    ''' <summary>
    ''' Browsable(False) hides this text from property grids.
    ''' </summary>
    <Browsable(False)>
    Public Overrides ReadOnly Property ExtraInformation() As String
        Get
            Return "Toolbox: Smart Air Control Valve v1.0"
        End Get
    End Property

    Public Sub New()
        ' Inner blocks are built before Width is set to 156.
        CreateBlocks()
        Width = 156
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        ' The base restores saved state first, then CreateBlocks rebuilds the inner blocks; this
        ' path does not set Width.
        MyBase.New(info, context)
        CreateBlocks()
    End Sub

    ''' <summary>
    ''' Empty override, so this block adds no properties of its own.
    ''' </summary>
    Protected Overrides Sub CreateProperties()
    End Sub

End Class
