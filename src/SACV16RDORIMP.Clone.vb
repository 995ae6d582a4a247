' Overrides Clone so that copying this composite block yields a new SACV16RDORIMP carrying the
' source's shape properties.
Option Explicit On
Option Strict On
Option Infer Off

Imports Distech.Gpl.Model.Common
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Types
Imports Distech.Gpl.Model.Common.Compilation
Imports Distech.Gpl.Model.Shapes.Blocks
Imports DC.Shared.HVAC_Catalog
Imports DC.Shared


Partial Public Class SACV16RDORIMP

    Inherits CompositeBlock
#Region "Clone"

    Public Overrides Function Clone() As Shape
        ' Building a new SACV16RDORIMP, not a base shape, keeps the clone's concrete type.
        Dim clonedShape As New SACV16RDORIMP
        Me.CopyShapeProperties(clonedShape)
        Return clonedShape
    End Function

#End Region


End Class
