Imports Distech.Gpl.Model.Shapes

Partial Public Class SACV12RDORIMP : Inherits Distech.Gpl.Model.Shapes.Blocks.CompositeBlock
    Public Overrides Function Clone() As Shape
        Dim s As New SACV12RDORIMP()
        ' Without this call, the clone keeps only its constructor defaults.
        CopyShapeProperties(s)
        Return s
    End Function

End Class
