' Clones this composite block by building a new instance and copying the base shape properties
' onto it.
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks

Partial Public Class SACV10x15RectPTSI
    Inherits CompositeBlock
#Region "Cloning"
    Public Overrides Function Clone() As Shape
        Dim clonedShape As New SACV10x15RectPTSI
        MyBase.CopyShapeProperties(clonedShape)
        Return clonedShape
    End Function
#End Region
End Class
