' Clones this composite block by creating a new instance and copying this shape's properties onto
' it.
Imports DC.Shared.v1

Partial Public Class SACV10x21RectPTIMP
    Inherits Distech.Gpl.Model.Shapes.Blocks.CompositeBlock

    Public Overrides Function Clone() As Distech.Gpl.Model.Shapes.Shape
        Dim clonedShape As New SACV10x21RectPTIMP
        ' The copy is filled in here, before the new instance is returned.
        CopyShapeProperties(clonedShape)
        Return clonedShape
    End Function

End Class
