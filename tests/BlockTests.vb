Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports IxteTo.SmartAirControlValve
Imports Xunit

''' <summary>
''' Runs the blocks as the host does: created with New(), values set on the exported inputs,
''' the airflow read from the exported output.
''' </summary>
Public Class BlockTests

    ''' <summary>
    ''' Gathers every composite block type in the plug-in's assembly once; the theories fed by
    ''' AllBlocks run once for each of these types.
    ''' </summary>
    Private Shared ReadOnly BlockTypes As Type() = GetType(SACV12RDORIMP).Assembly.GetTypes().Where(Function(t) GetType(CompositeBlock).IsAssignableFrom(t)).ToArray()

    Public Shared ReadOnly Property AllBlocks As IEnumerable(Of Object())
        Get
            ' Each row holds just the type's name, the single argument that NewBlock and the
            ' MemberData theories take.
            Return BlockTypes.Select(Function(t) New Object() {t.Name})
        End Get
    End Property

    Private Shared Function NewBlock(ByVal typeName As String) As CompositeBlock
        ' Single throws unless exactly one gathered type has this name, so a duplicate or
        ' misspelled name fails the test instead of choosing a block.
        Return CType(Activator.CreateInstance(BlockTypes.Single(Function(t) t.Name = typeName)), CompositeBlock)
    End Function

    ''' <summary>
    ''' Reading the output pulls its value through the links at that moment, so both inputs must be
    ''' set before the read. An unknown port name throws KeyNotFoundException.
    ''' </summary>
    Private Shared Function Airflow(ByVal block As Block, ByVal velocityPressure As Single, ByVal damperPosition As Single) As Single
        block.InputPorts("Velocity Pressure").Value = velocityPressure
        block.InputPorts("Damper Position").Value = damperPosition
        Return block.OutputPorts("Airflow Calculation").Value
    End Function

    ' Expected: the sum of c(k)·d^i·s^j over each block's 28 coefficients, with s the square root
    ' of 0.5 in. w.c. (124.42 Pa for SI blocks) and d = 50; SI sums are divided by 2.11888.
    <Theory>
    <InlineData("SACV 10x15 Rect PT IMP", 0.5F, 682.7126)>
    <InlineData("SACV 10x15 Rect PT SI", 124.42F, 322.2045)>
    <InlineData("SACV 10x21 Rect PT IMP", 0.5F, 932.2089)>
    <InlineData("SACV 10x21 Rect PT SI", 124.42F, 439.9536)>
    <InlineData("SACV 12RD OR IMP", 0.5F, 494.8233)>
    <InlineData("SACV 12RD OR SI", 124.42F, 233.5306)>
    <InlineData("SACV 12RD PT IMP", 0.5F, 512.9197)>
    <InlineData("SACV 12RD PT SI", 124.42F, 240.5877)>
    <InlineData("SACV 16RD OR IMP", 0.5F, 514.0476)>
    <InlineData("SACV 16RD OR SI", 124.42F, 242.6035)>
    <InlineData("SACV 16RD PT IMP", 0.5F, 509.7765)>
    <InlineData("SACV 16RD PT SI", 124.42F, 240.5877)>
    Public Sub EachBlockComputesItsAirflow(ByVal programmaticName As String, ByVal velocityPressure As Single, ByVal expected As Double)
        ' Blocks are matched on ProgrammaticName rather than type name, so each type is built once
        ' to ask its name. The damper position is fixed at 50, and the result must fall within
        ' 0.01 of expected.
        Dim block = BlockTypes.Select(Function(t) CType(Activator.CreateInstance(t), CompositeBlock)).Single(Function(b) b.ProgrammaticName = programmaticName)
        Assert.Equal(expected, Airflow(block, velocityPressure, 50), 0.01)
    End Sub

    ''' <summary>
    ''' The sum works out to about -323.13. A result of 0 shows the output is held at a floor rather
    ''' than going negative.
    ''' </summary>
    <Fact>
    Public Sub ASumBelowTheFloorGivesTheFloor()
        ' At 4 in. w.c. and damper position 0 the sum is 24.09061 - 477.4552 + 2728.7072 - 2598.4728.
        Assert.Equal(0.0F, Airflow(New SACV10x15RectPTIMP(), 4, 0))
    End Sub

    <Fact>
    Public Sub SACV16RDORIMPIsItsSITwinInOtherUnits()
        Dim imperial As New SACV16RDORIMP()
        Assert.Equal(126, imperial.Shapes.Count)
        ' 0.3 in. w.c. is passed to the SI block as 0.3 × 248.84 = 74.652 Pa. Its result times
        ' 2.11888 must match the imperial block's result.
        Assert.Equal(Airflow(New SACV16RDORSI(), 0.3F * 248.84F, 80) * 2.11888F, Airflow(imperial, 0.3F, 80), 0.01)
    End Sub

    ''' <summary>
    ''' The host's toolbox reads these values. Category is compared as an integer, and exactly seven
    ''' AdvancedMath requirement attributes are expected.
    ''' </summary>
    <Theory, MemberData(NameOf(AllBlocks))>
    Public Sub ToolboxEntry(ByVal typeName As String)
        Dim block = NewBlock(typeName)
        Dim requirements = block.GetType().GetCustomAttributes(GetType(SinglePlatformRequirementAttribute), False)
        Assert.Equal("SACV ", block.ProgrammaticName.Substring(0, 5))
        Assert.NotNull(block.GetImage())
        Assert.Equal(Color.FromArgb(169, 169, 169), block.Color)
        Assert.Equal(1000, CInt(block.Category))
        Assert.Equal("Toolbox: Smart Air Control Valve v1.0", block.ExtraInformation)
        Assert.Equal(Enumerable.Repeat("AdvancedMath", 7), requirements.Cast(Of SinglePlatformRequirementAttribute)().Select(Function(a) a.Requirement))
        ' Width is Bounds.Width, so this also checks the default bounds set by the block.
        Assert.Equal(156, block.Width)
    End Sub

    ''' <summary>
    ''' Clone builds a new instance of the same type through its parameterless constructor and
    ''' copies the shape settings onto it. Both blocks are then run with the same inputs, 1 and 30.
    ''' </summary>
    <Theory, MemberData(NameOf(AllBlocks))>
    Public Sub CopyKeepsTypeBoundsAndAirflow(ByVal typeName As String)
        Dim block = NewBlock(typeName)
        block.Bounds = New Rectangle(10, 20, 200, 90)
        Dim copy = block.Clone()
        Assert.IsType(block.GetType(), copy)
        Assert.Equal(block.Bounds, copy.Bounds)
        Assert.Equal(Airflow(block, 1, 30), Airflow(CType(copy, Block), 1, 30))
    End Sub

    <Theory, MemberData(NameOf(AllBlocks))>
    Public Sub SaveAndReloadKeepsBoundsInnerBlocksAndAirflow(ByVal typeName As String)
        Dim block = NewBlock(typeName)
        block.Bounds = New Rectangle(10, 20, 200, 90)
        Dim formatter As New BinaryFormatter()
        Dim reloaded As CompositeBlock
        Using stream As New MemoryStream()
            formatter.Serialize(stream, block)
            ' The stream must be rewound to the start before reading, or Deserialize would begin
            ' at the end of the data just written.
            stream.Position = 0
            reloaded = CType(formatter.Deserialize(stream), CompositeBlock)
        End Using
        Assert.Equal(block.Bounds, reloaded.Bounds)
        Assert.Equal(block.Shapes.Count, reloaded.Shapes.Count)
        Assert.Equal(Airflow(block, 1, 30), Airflow(reloaded, 1, 30))
    End Sub

End Class
