' Clone returns a new SACV16RDPTIMP carrying this shape's properties, copied by the inherited
' CopyShapeProperties.
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Gpl.Model.Shapes.Connectors
Imports Distech.Gpl.Model.Shapes.Impl
Imports Distech.Gpl.Model
Imports Distech.Gpl.Model.Shapes.Attributes

Partial Public Class SACV16RDPTIMP
    Inherits CompositeBlock

#Region "Public Members"

    Public Overrides Function Clone() As Shape
        ' Creating the concrete type keeps the clone a SACV16RDPTIMP rather than a plain
        ' CompositeBlock.
        Dim clonedShape As New SACV16RDPTIMP
        Me.CopyShapeProperties(clonedShape)

        Return clonedShape
    End Function

#End Region

End Class
