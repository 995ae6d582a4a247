' Clones this composite block by creating a new SACV12RDPTIMP and copying this shape's properties
' onto it.
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks

Partial Public Class SACV12RDPTIMP
    Inherits CompositeBlock


    Public Overrides Function Clone() As Shape
        ' Creates the same concrete type, so the clone stays a SACV12RDPTIMP rather than a base
        ' shape.
        Dim newShape As New SACV12RDPTIMP
        Me.CopyShapeProperties(newShape)
        Return newShape
    End Function


End Class
