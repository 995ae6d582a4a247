' Clones this block by creating a new instance, passing it to CopyShapeProperties, and returning
' it.
Imports Distech.Gpl.Model.Shapes

Partial Public Class SACV12RDORIMP : Inherits Distech.Gpl.Model.Shapes.Blocks.CompositeBlock
    Public Overrides Function Clone() As Shape
        Dim clonedShape As New SACV12RDORIMP()
        CopyShapeProperties(clonedShape)
        Return clonedShape
    End Function

End Class
