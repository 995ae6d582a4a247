' Defines a composite toolbox block that reports a fixed name, image, color, category and
' description. Both constructors call CreateBlocks. The serialization constructor runs the base
' restore first and then calls CreateBlocks. No properties are added for configuration.
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Gpl.Model.ExchangeObjects
Imports Distech.Gpl.Model.Platforms
Imports System.Drawing

<Global.System.Serializable()> _
<Global.Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Global.Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Global.Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Global.Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Global.Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Global.Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
<Global.Distech.Gpl.Model.Shapes.SinglePlatformRequirementAttribute("AdvancedMath")> _
Partial Public Class SACV12RDPTSI
    Inherits CompositeBlock

    Public Overrides ReadOnly Property ProgrammaticName() As String
        Get
            Return "SACV 12RD PT SI"
        End Get

    End Property

    Protected Overrides Function InternalGetImage() As Image
        Return My.Resources.SACV12RDPTSI
    End Function

    Public Overrides ReadOnly Property Color() As Color
        Get
            Return Color.FromArgb(-5658199)
        End Get
    End Property


    Public Overrides ReadOnly Property Category() As BlockCategory
        Get
            ' The integer literal is implicitly converted to the BlockCategory type on return.
            Return 1000
        End Get
    End Property

    ''' <summary>
    ''' Browsable(False) keeps this text out of property grids while it stays readable in code.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False)> _
    Public Overrides ReadOnly Property ExtraInformation() As String
        Get
            Return "Toolbox: Smart Air Control Valve v1.0"
        End Get
    End Property


    Public Sub New()
        Me.CreateBlocks()
        ' The width is set after CreateBlocks runs and only for newly created blocks; the
        ' serialization constructor does not set it.
        MyBase.Width = 156
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
        ' This runs after MyBase.New, so the base restore is done before CreateBlocks is called.
        Me.CreateBlocks()
    End Sub

    ''' <summary>
    ''' Create the properties to be used in configuration
    ''' </summary>
    Protected Overrides Sub CreateProperties()
    End Sub

End Class
