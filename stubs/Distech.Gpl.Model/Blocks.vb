' Stand-in for the host's SDK model assembly (Distech.Gpl.Model), which can't be had here:
' only the members the plug-in calls, written from its callers. Values flow as the controller
' computes them when the host runs a program: reading a port pulls its value through the links.

Namespace Distech.Gpl.Model.Shapes.Blocks

    Public Enum PortType
        Numeric = 1
    End Enum

    Public Enum BlockCategory
        None
    End Enum

    ''' <summary>
    ''' An input or output of a block. A linked port takes its source's value, a block's output
    ''' is calculated from the block's inputs, and any other port holds the value set on it.
    ''' </summary>
    Public Class Port
        Friend Source As Port
        Friend Calculation As Func(Of Single)
        Private m_Value As Single

        Public Property Value As Single
            Get
                If Source IsNot Nothing Then Return Source.Value
                If Calculation IsNot Nothing Then Return Calculation()
                Return m_Value
            End Get
            Set(ByVal value As Single)
                m_Value = value
            End Set
        End Property
    End Class

    <Serializable()>
    Public MustInherit Class Block
        Inherits Shape

        Public ReadOnly Property InputPorts As New Dictionary(Of String, Port)
        Public ReadOnly Property OutputPorts As New Dictionary(Of String, Port)

        Public Sub New()
            CreateProperties()
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
            CreateProperties()
        End Sub

        Public Property Width As Integer
            Get
                Return Bounds.Width
            End Get
            Set(ByVal value As Integer)
                Bounds = New Rectangle(Bounds.X, Bounds.Y, value, Bounds.Height)
            End Set
        End Property

        Public Overridable ReadOnly Property ProgrammaticName As String
            Get
                Return [GetType]().Name
            End Get
        End Property

        Public Overridable ReadOnly Property Color As Color
            Get
                Return Color.Empty
            End Get
        End Property

        Public Overridable ReadOnly Property Category As BlockCategory
            Get
                Return BlockCategory.None
            End Get
        End Property

        Public Overridable ReadOnly Property ExtraInformation As String
            Get
                Return String.Empty
            End Get
        End Property

        ''' <summary>
        ''' The image the host's toolbox shows for the block.
        ''' </summary>
        Public Function GetImage() As Image
            Return InternalGetImage()
        End Function

        Protected Overridable Function InternalGetImage() As Image
            Return Nothing
        End Function

        Protected Overridable Sub CreateProperties()
        End Sub

        Public Overrides Function Clone() As Shape
            Dim copy As Shape = CType(Activator.CreateInstance([GetType]()), Shape)
            CopyShapeProperties(copy)
            Return copy
        End Function

        ''' <summary>
        ''' Wires an output (or an exported input) to an input (or an exported output).
        ''' </summary>
        Public Shared Sub CreateLink(ByVal source As Port, ByVal target As Port)
            target.Source = source
        End Sub

        Protected Sub AddInputs(ByVal ParamArray names() As String)
            For Each name As String In names
                InputPorts.Add(name, New Port())
            Next
        End Sub

        Protected Sub AddOutput(ByVal calculation As Func(Of Single))
            OutputPorts.Add("Output", New Port() With {.Calculation = calculation})
        End Sub

        Protected Function Input(ByVal name As String) As Single
            Return InputPorts(name).Value
        End Function
    End Class

    ''' <summary>
    ''' A block made of other blocks; its exported ports join the inner diagram to the outside.
    ''' </summary>
    <Serializable()>
    Public MustInherit Class CompositeBlock
        Inherits Block

        Public ReadOnly Property Shapes As New List(Of Shape)
        Public Property PageSize As Size

        Public Sub New()
        End Sub

        Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
            MyBase.New(info, context)
        End Sub

        Protected Sub CreateExportedInput(ByVal name As String, ByVal type As PortType, ByVal location As Point)
            AddInputs(name)
        End Sub

        Protected Sub CreateExportedOutput(ByVal name As String, ByVal type As PortType, ByVal location As Point)
            OutputPorts.Add(name, New Port())
        End Sub
    End Class

End Namespace
