' Stand-in for the host's SDK model assembly (Distech.Gpl.Model), which can't be had here:
' only the members the plug-in calls, written from its callers.

Namespace Distech.Gpl.Model.Shapes

    ''' <summary>
    ''' Anything drawn on a diagram. A saved shape keeps its Bounds.
    ''' </summary>
    <Serializable()>
    Public MustInherit Class Shape
        Implements ISerializable

        Public Property Bounds As Rectangle

        Public Sub New()
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            Bounds = CType(info.GetValue("Bounds", GetType(Rectangle)), Rectangle)
        End Sub

        Public Overridable Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializable.GetObjectData
            info.AddValue("Bounds", Bounds)
        End Sub

        Public MustOverride Function Clone() As Shape

        ''' <summary>
        ''' Copies this shape's settings onto the target.
        ''' </summary>
        Protected Overridable Sub CopyShapeProperties(ByVal target As Shape)
            target.Bounds = Bounds
        End Sub
    End Class

    Public Enum CornerStyle
        Square
    End Enum

    ''' <summary>
    ''' A caption on a diagram; it takes no part in the calculation.
    ''' </summary>
    Public Class TextShape
        Inherits Shape

        Public Property CornerStyle As CornerStyle
        Public Property Text As String
        Public Property Alignment As System.Windows.Forms.HorizontalAlignment
        Public Property BorderVisible As Boolean
        Public Property Font As Font

        Public Overrides Function Clone() As Shape
            Return CType(MemberwiseClone(), Shape)
        End Function
    End Class

    ''' <summary>
    ''' Names a feature the controller platform must offer to run the block.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Class, AllowMultiple:=True)>
    Public Class SinglePlatformRequirementAttribute
        Inherits Attribute

        Public ReadOnly Property Requirement As String

        Public Sub New(ByVal requirement As String)
            Me.Requirement = requirement
        End Sub
    End Class

End Namespace
