Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
''' <summary>
''' SACV 12RD OR SI Smart Air Control Valve
''' </summary>
Partial Public Class SACV12RDORSI
	Inherits CompositeBlock

	''' <summary>
	''' Duplicates the block as the same type, carrying over its shape settings.
	''' </summary>
	Public Overrides Function Clone() As Shape
        Dim newItem As New SACV12RDORSI()
        Me.CopyShapeProperties(newItem)
        Return newItem
	End Function


End Class
