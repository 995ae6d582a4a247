' Clone support that returns a new SACV16RDPTSI after CopyShapeProperties runs on it.
Imports System.Drawing
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports DC.Shared
Imports Distech.Gpl.Model.Shapes.ShapeUtils

Partial Public Class SACV16RDPTSI
    Inherits CompositeBlock

#Region "Public Methods"

    Public Overrides Function Clone() As Shape
        ' Constructing this concrete type keeps the copy an SACV16RDPTSI.
        Dim clonedShape As New SACV16RDPTSI()
        CopyShapeProperties(clonedShape)
        Return clonedShape
    End Function

#End Region
End Class
