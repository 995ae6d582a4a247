' Clones an SACV16RDORSI block by creating a new instance and handing it to CopyShapeProperties.
Imports Distech.Gpl.Languages
Imports Distech.Gpl.Model
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Gpl.Model.Enumerations
Partial Public Class SACV16RDORSI
	Inherits CompositeBlock
	Public Overrides Function Clone() As Shape
		' The clone keeps the concrete SACV16RDORSI type despite being returned as Shape.
		Dim clonedShape As New SACV16RDORSI
		CopyShapeProperties(clonedShape)
		Return clonedShape
	End Function
End Class
