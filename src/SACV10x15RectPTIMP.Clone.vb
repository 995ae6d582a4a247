' Clone builds a new block of this same type and copies the current shape properties onto it.
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks

Partial Public Class SACV10x15RectPTIMP
  Inherits CompositeBlock


#Region "Shape"
  Public Overrides Function Clone() As Shape
      ' Constructing the concrete type keeps the copy as this block kind, not a base shape.
      Dim result As New SACV10x15RectPTIMP()
      CopyShapeProperties(result)
      Return result
  End Function
#End Region

End Class
