' Defines a composite block for a graphical block model, supplying its programmatic name, toolbox
' image, gray color, category and a hidden extra-information text. Both constructors call
' CreateBlocks, so a new instance and one rebuilt from serialized data run the same setup.
Imports Distech.Gpl.Model.ComponentModel
Imports Distech.Gpl
Imports Distech.Gpl.Model
Imports Distech.Gpl.Model.Connection
Imports Distech.Gpl.Model.Instance
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Gpl.Model.Shapes.Blocks.Arithmetic

<Serializable()>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
Partial Public Class SACV10x21RectPTSI
    Inherits CompositeBlock

    Public Overrides ReadOnly Property ProgrammaticName() As String
        Get
            Return "SACV 10x21 Rect PT SI"
        End Get
    End Property

    Protected Overrides Function InternalGetImage() As System.Drawing.Image
        Return My.Resources.SACV10x21RectPTSI
    End Function

    Public Overrides ReadOnly Property Color() As System.Drawing.Color
        Get
            ' Each channel is 169, which gives an opaque neutral gray with alpha 255.
            Return System.Drawing.Color.FromArgb(169, 169, 169)
        End Get
    End Property

    Public Overrides ReadOnly Property Category() As Distech.Gpl.Model.Shapes.Blocks.BlockCategory
        Get
            ' The raw integer 1000 is cast to BlockCategory, so it need not match a named member
            ' of that enum.
            Return CType(1000, Distech.Gpl.Model.Shapes.Blocks.BlockCategory)
        End Get
    End Property

    ''' <summary>
    ''' Browsable(False) hides this text from property grids that honor the attribute.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Overrides ReadOnly Property ExtraInformation() As String
        Get
            Return "Toolbox: Smart Air Control Valve v1.0"
        End Get
    End Property


    Public Sub New()
        MyBase.New()
        CreateBlocks()
        ' Width is set only here, after CreateBlocks; the serialization constructor leaves width
        ' untouched.
        Width = 156
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' The base restores serialized state before CreateBlocks runs.
        MyBase.New(info, context)
        CreateBlocks()

    End Sub

    ''' <summary>
    ''' Left empty, so this block adds no properties of its own.
    ''' </summary>
    Protected Overrides Sub CreateProperties()

    End Sub


End Class
