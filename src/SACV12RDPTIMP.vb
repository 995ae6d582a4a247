' Defines a composite block with fixed presentation data: a display name, an image resource, an
' opaque gray color, a category and hidden toolbox text. Both constructors call CreateBlocks. The
' serialization constructor calls it only after the base class has read the stored state.
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Axis
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Gpl.Model.Shapes.Links
Imports Distech.Gpl.Model.Shapes.Properties
Imports Distech.Gpl.Model.Shapes.Supports
Imports Distech.Gpl.Serializer
Imports System.ComponentModel
Imports System.Drawing
Imports System.Runtime.Serialization

<Serializable>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
Partial Public Class SACV12RDPTIMP
    Inherits CompositeBlock

    Public Overrides ReadOnly Property ProgrammaticName() As String
        Get
            Return "SACV 12RD PT IMP"
        End Get
    End Property

    Protected Overrides Function InternalGetImage() As Image
        Return My.Resources.SACV12RDPTIMP
    End Function


    Public Overrides ReadOnly Property Color() As Color
        Get
            Return Color.FromArgb(255, 169, 169, 169)
        End Get
    End Property

    Public Overrides ReadOnly Property Category As Blocks.BlockCategory
        Get
            ' The integer is cast straight to BlockCategory, so it need not match a named enum
            ' member.
            Return CType(1000, BlockCategory)
        End Get
    End Property

    ''' <summary>
    ''' Browsable(False) keeps this text out of property grids.
    ''' </summary>
    <Browsable(False)>
    Public Overrides ReadOnly Property ExtraInformation As String
        Get
            Return "Toolbox: Smart Air Control Valve v1.0"
        End Get
    End Property

    Public Sub New()

        CreateBlocks()

        ' Only the default constructor sets Width.
        Me.Width = 156   'Arbitrary normal size for block display.
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        ' The base must restore serialized state before CreateBlocks runs.
        MyBase.New(info, context)
        CreateBlocks()
    End Sub

    ''' <summary>
    ''' Left empty, so this block adds no properties of its own.
    ''' </summary>
    Protected Overrides Sub CreateProperties()
    End Sub

End Class
