' Duplicates the block by constructing a new SACV12RDPTSI, so the clone keeps this runtime type,
' and copying this instance's shape properties into it.
Imports System.Windows.Forms

Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks


Partial Public Class SACV12RDPTSI
   Inherits CompositeBlock

#Region "Clone"

   Public Overrides Function Clone() As Shape
      Dim clonedShape As New SACV12RDPTSI()
      Me.CopyShapeProperties(clonedShape)
      Return clonedShape
   End Function

#End Region
End Class
