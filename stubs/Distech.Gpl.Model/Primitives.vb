' Stand-in for the host's SDK model assembly (Distech.Gpl.Model), which can't be had here:
' the primitive blocks the plug-in wires, each computing its output as the controller does.

Namespace Distech.Gpl.Model.Shapes.Blocks

    Public Class InternalConstantNumeric
        Inherits Block
        Public Property SingleValue As Single
        Public Sub New()
            AddOutput(Function() SingleValue)
        End Sub

        Protected Overrides Sub CopyShapeProperties(ByVal target As Shape)
            MyBase.CopyShapeProperties(target)
            CType(target, InternalConstantNumeric).SingleValue = SingleValue
        End Sub
    End Class

    ''' <summary>
    ''' Sums its inputs; an unlinked input adds nothing.
    ''' </summary>
    Public Class Add
        Inherits Block
        Public Sub New()
            AddInputs("Input1", "Input2", "Input3", "Input4", "Input5")
            AddOutput(Function() InputPorts.Values.Sum(Function(port) port.Value))
        End Sub
    End Class

    Public Class Multiply
        Inherits Block
        Public Sub New()
            AddInputs("Input1", "Input2")
            AddOutput(Function() Input("Input1") * Input("Input2"))
        End Sub
    End Class

    Public Class Divide
        Inherits Block
        Public Sub New()
            AddInputs("Input1", "Input2")
            AddOutput(Function() Input("Input1") / Input("Input2"))
        End Sub
    End Class

    Public Class Power
        Inherits Block
        Public Sub New()
            AddInputs("Input", "Exponent")
            AddOutput(Function() CSng(Math.Pow(Input("Input"), Input("Exponent"))))
        End Sub
    End Class

    Public Class SquareRoot
        Inherits Block
        Public Sub New()
            AddInputs("Input")
            AddOutput(Function() CSng(Math.Sqrt(Input("Input"))))
        End Sub
    End Class

    ''' <summary>
    ''' Gives 1 (true) when Input1 is less than Input2, else 0.
    ''' </summary>
    Public Class LessThan
        Inherits Block
        Public Sub New()
            AddInputs("Input1", "Input2")
            AddOutput(Function() If(Input("Input1") < Input("Input2"), 1.0F, 0.0F))
        End Sub
    End Class

    ''' <summary>
    ''' Passes Input1 while Select is true (not 0), else Input0.
    ''' </summary>
    Public Class Multiplexer
        Inherits Block
        Public Sub New()
            AddInputs("Select", "Input0", "Input1")
            AddOutput(Function() If(Input("Select") <> 0, Input("Input1"), Input("Input0")))
        End Sub
    End Class

End Namespace
