' Clone override: builds a new instance of this same block type and passes it to
' CopyShapeProperties before returning it as a Shape.
Imports Distech.Gpl.Model
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Gpl.Model.Shapes.LineSegments
Imports Distech.Shared.v1


Partial Public Class SACV10x21RectPTSI
    Inherits CompositeBlock

    Public Overrides Function Clone() As Shape
        Dim copy = New SACV10x21RectPTSI()
        Me.CopyShapeProperties(copy)
        Return copy
    End Function

End Class
