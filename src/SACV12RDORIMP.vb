' Defines a composite block that reports fixed toolbox metadata: its programmatic name, embedded
' icon, color, numeric category and extra information text. Both constructors run CreateBlocks, so
' the block is filled in the same way whether it is built new or rebuilt from serialized data.
Imports Distech.Gpl.Model.Connections
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Gpl.Model.Shapes.Connectors
Imports Distech.Gpl.Model.Shapes.Containers
Imports Distech.Gpl.Model.Shapes.Properties
Imports Distech.Gpl.Model.Shapes
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel

<Serializable()>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
<SinglePlatformRequirement("AdvancedMath")>
Partial Public Class SACV12RDORIMP
    Inherits CompositeBlock

    Public Overrides ReadOnly Property ProgrammaticName() As String
        Get
            Return "SACV 12RD OR IMP"
        End Get
    End Property


    Protected Overrides Function InternalGetImage() As Image
        Return My.Resources.Resources.SACV12RDORIMP
    End Function

    Public Overrides ReadOnly Property Color() As Color
        Get
            Return Color.FromArgb(&HFFA9A9A9)
        End Get
    End Property

    Public Overrides ReadOnly Property Category() As BlockCategory
        Get
            ' The integer is cast straight to BlockCategory, so it need not match a named member
            ' of that enum.
            Return CType(1000, BlockCategory)
        End Get
    End Property

    <Browsable(False)>
    Public Overrides ReadOnly Property ExtraInformation As String
        Get
            Return "Toolbox: Smart Air Control Valve v1.0"
        End Get
    End Property

    Public Sub New()
        CreateBlocks()
        ' Only this constructor sets Width, and it does so after CreateBlocks has run.
        MyBase.Width = 156
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' Base state is restored from the serialized data before CreateBlocks runs.
        MyBase.New(info, context)

        CreateBlocks()
    End Sub

    ''' <summary>
    ''' The empty override means the block adds no properties of its own here.
    ''' </summary>
    Protected Overrides Sub CreateProperties()

    End Sub

End Class
