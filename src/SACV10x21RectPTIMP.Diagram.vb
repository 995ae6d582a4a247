' Builds a block diagram that turns a velocity pressure and a damper position into one output
' value through a fitted two-variable polynomial. The velocity pressure is square-rooted once.
' That root s, raised to the powers 0 to 3, is crossed with the damper position D, raised to the
' powers 0 to 6, and the 28 numbered coefficient constants weight the resulting products. Each
' power of D gets one Add block, and the Add blocks are chained, each feeding the next one's
' Input1, so the last sum holds the whole polynomial. That total is compared with a floor
' constant, and a multiplexer picks between the two before the exported output. The single method
' works in a fixed order: declare blocks, create ports, set layout and values, add every shape,
' then link ports.
Imports System.Drawing
Imports System.Windows.Forms
Imports Distech.Gpl.Model.Shapes.Blocks
Imports Distech.Gpl.Model.Shapes

Partial Public Class SACV10x21RectPTIMP
  Inherits CompositeBlock

  ''' <summary>
  ''' Only creates, places, registers and links shapes; it computes nothing itself. The local
  ''' variables are the only handles on the blocks, so each link below must use the same instance
  ''' that was passed to Shapes.Add.
  ''' </summary>
  Public Sub CreateBlocks()
    ' The page is 1100 by 1700. The lowest shape (floorConstant at y 1680, height 12) ends at
    ' 1692, and the rightmost (outputSelect at x 960, width 96) ends at 1056, so every shape falls
    ' inside the page.
    PageSize = New Size(1100, 1700)

    'Create Blocks
    Dim vpRoot As New SquareRoot
    ' pTextOne to pTextTwentyEight are never linked. Each one only puts a number on the page next
    ' to the coefficient constant with the same number.
    Dim pTextOne As New TextShape
    ' pConstOne to pConstTwentyEight hold the coefficients. The term each one weights is set only
    ' by the links further down, so a coefficient is moved by rewiring it, not by renaming it.
    Dim pConstOne As New InternalConstantNumeric
    Dim pTextTwo As New TextShape
    ' Multiply blocks come in pairs wherever a term has three factors. The one ending in A forms
    ' the first product: the coefficient times a power of D, or, for the D^1 terms, D times a
    ' power of s. Its partner then multiplies that product by the remaining factor.
    Dim termTwo As New Multiply
    Dim pConstTwo As New InternalConstantNumeric
    Dim pTextThree As New TextShape
    ' sumOne to sumSeven each collect one power of D. Each takes the running total on Input1 and
    ' that power's terms on Input2 to Input5.
    Dim sumOne As New Add
    Dim pConstThree As New InternalConstantNumeric
    Dim pTextFour As New TextShape
    Dim termThree As New Multiply
    Dim pConstFour As New InternalConstantNumeric
    Dim pTextFive As New TextShape
    Dim pConstFive As New InternalConstantNumeric
    Dim termFour As New Multiply
    Dim sumTwo As New Add
    Dim pTextSix As New TextShape
    Dim pConstSix As New InternalConstantNumeric
    ' vpRootSquared and vpRootCubed take their powers from their own exponent constants. s itself
    ' comes straight from vpRoot, and the s^0 terms use no root at all.
    Dim vpRootSquared As New Power
    Dim pTextSeven As New TextShape
    Dim termFive As New Multiply
    Dim pConstSeven As New InternalConstantNumeric
    Dim vpRootSquaredExponent As New InternalConstantNumeric
    Dim pTextEight As New TextShape
    Dim termSix As New Multiply
    Dim pConstEight As New InternalConstantNumeric
    Dim vpRootCubedExponent As New InternalConstantNumeric
    Dim pTextNine As New TextShape
    Dim termSixA As New Multiply
    Dim pConstNine As New InternalConstantNumeric
    Dim vpRootCubed As New Power
    Dim pTextTen As New TextShape
    Dim termSeven As New Multiply
    Dim pConstTen As New InternalConstantNumeric
    Dim termSevenA As New Multiply
    Dim pTextEleven As New TextShape
    Dim pConstEleven As New InternalConstantNumeric
    Dim termEight As New Multiply
    Dim pTextTwelve As New TextShape
    Dim termEightA As New Multiply
    Dim pConstTwelve As New InternalConstantNumeric
    Dim pTextThirteen As New TextShape
    Dim pConstThirteen As New InternalConstantNumeric
    Dim pTextFourteen As New TextShape
    Dim termNine As New Multiply
    Dim sumThree As New Add
    Dim pConstFourteen As New InternalConstantNumeric
    Dim pTextFifteen As New TextShape
    Dim termTen As New Multiply
    Dim pConstFifteen As New InternalConstantNumeric
    Dim pTextSixteen As New TextShape
    Dim termTenA As New Multiply
    Dim pConstSixteen As New InternalConstantNumeric
    Dim termEleven As New Multiply
    Dim pTextSeventeen As New TextShape
    ' dpSquared to dpSixth raise D to the powers 2 to 6, each through its own exponent constant.
    ' D^1 is read straight from the input port, so no Power block exists for it.
    Dim dpSquared As New Power
    Dim pConstSeventeen As New InternalConstantNumeric
    Dim termElevenA As New Multiply
    Dim pTextEighteen As New TextShape
    Dim dpSquaredExponent As New InternalConstantNumeric
    Dim termTwelve As New Multiply
    Dim pConstEighteen As New InternalConstantNumeric
    Dim pTextNineteen As New TextShape
    Dim termTwelveA As New Multiply
    Dim pConstNineteen As New InternalConstantNumeric
    Dim pTextTwenty As New TextShape
    Dim dpCubed As New Power
    Dim pConstTwenty As New InternalConstantNumeric
    Dim pTextTwentyOne As New TextShape
    Dim termThirteen As New Multiply
    Dim dpCubedExponent As New InternalConstantNumeric
    Dim pConstTwentyOne As New InternalConstantNumeric
    Dim termFourteen As New Multiply
    Dim sumFour As New Add
    Dim pTextTwentyTwo As New TextShape
    Dim dpFourth As New Power
    Dim pConstTwentyTwo As New InternalConstantNumeric
    Dim termFourteenA As New Multiply
    Dim pTextTwentyThree As New TextShape
    Dim dpFourthExponent As New InternalConstantNumeric
    Dim termFifteen As New Multiply
    Dim pConstTwentyThree As New InternalConstantNumeric
    Dim pTextTwentyFour As New TextShape
    Dim termFifteenA As New Multiply
    Dim pConstTwentyFour As New InternalConstantNumeric
    Dim dpFifth As New Power
    Dim pTextTwentyFive As New TextShape
    Dim termSixteen As New Multiply
    Dim pConstTwentyFive As New InternalConstantNumeric
    Dim dpFifthExponent As New InternalConstantNumeric
    Dim pTextTwentySix As New TextShape
    Dim termSixteenA As New Multiply
    Dim dpSixth As New Power
    Dim pConstTwentySix As New InternalConstantNumeric
    Dim pTextTwentySeven As New TextShape
    Dim dpSixthExponent As New InternalConstantNumeric
    Dim pConstTwentySeven As New InternalConstantNumeric
    Dim termSeventeen As New Multiply
    Dim pTextTwentyEight As New TextShape
    Dim termEighteen As New Multiply
    Dim pConstTwentyEight As New InternalConstantNumeric
    ' sumFive closes the D^4 terms. It takes sumFour's total on Input1 and termSeventeen,
    ' termEighteen, termNineteen and termTwenty on Input2 to Input5.
    Dim sumFive As New Add
    Dim termEighteenA As New Multiply
    Dim termNineteen As New Multiply
    Dim termNineteenA As New Multiply
    Dim termTwentyFive As New Multiply
    Dim termTwentySix As New Multiply
    Dim termTwenty As New Multiply
    ' sumSix collects the D^6 terms and sumSeven the D^5 terms, so the chain adds the powers in
    ' the order 0, 1, 2, 3, 4, 6, 5. Every term is still added exactly once.
    Dim sumSix As New Add
    Dim termTwentyA As New Multiply
    Dim termTwentySixA As New Multiply
    Dim termTwentySeven As New Multiply
    Dim termTwentySevenA As New Multiply
    Dim termTwentyOne As New Multiply
    Dim termTwentyEight As New Multiply
    Dim termTwentyTwo As New Multiply
    ' sumSeven is the end of the chain, so its output is the complete polynomial before any floor
    ' is applied.
    Dim sumSeven As New Add
    Dim termTwentyEightA As New Multiply
    Dim termTwentyTwoA As New Multiply
    Dim termTwentyThree As New Multiply
    Dim termTwentyThreeA As New Multiply
    Dim termTwentyFour As New Multiply
    Dim termTwentyFourA As New Multiply
    ' outputSelect, belowFloor and floorConstant together form the lower clamp on the
    ' result. Their wiring is at the end of the links.
    Dim outputSelect As New Multiplexer
    Dim belowFloor As New LessThan
    Dim floorConstant As New InternalConstantNumeric

    'Input and Output Ports
    CreateExportedInput("Velocity Pressure", PortType.Numeric, New Point(60, 12))
    ' The port names are plain strings. Each one is looked up again by the same string in the
    ' InputPorts and OutputPorts calls at the end, so renaming a port means changing both places.
    CreateExportedInput("Damper Position", PortType.Numeric, New Point(60, 36))
    ' The output port is placed at x 996, to the right of outputSelect, which is the only block
    ' linked to it.
    CreateExportedOutput("Airflow Calculation", PortType.Numeric, New Point(996, 1380))

    'Layout and Values
    vpRoot.Bounds = New Rectangle(576, 84, 96, 48)

    ' Every label gets the same square corners, centered text, border and 16-point regular Arial.
    ' Only Text and Bounds differ from label to label.
    pTextOne.CornerStyle = CornerStyle.Square
    pTextOne.Text = "1"
    pTextOne.Alignment = HorizontalAlignment.Center
    pTextOne.BorderVisible = True
    pTextOne.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    ' Label N sits at x 12, y = 120 + 36(N-1), and its constant sits just below at y = 144 +
    ' 36(N-1). For N = 28 this gives 1092 and 1116, the values set further down.
    pTextOne.Bounds = New Rectangle(12, 120, 48, 26)
    ' Coefficient 1 is the constant term and goes straight into sumOne with no multiply. With a
    ' velocity pressure of 1, s is 1 and D is 0, sumOne gives 7.494749 - 94.35381 + 476.9089 -
    ' 286.7536 = 103.296239.
    pConstOne.SingleValue = 7.494749F
    pConstOne.Bounds = New Rectangle(12, 144, 96, 12)

    pTextTwo.CornerStyle = CornerStyle.Square
    pTextTwo.Text = "2"
    pTextTwo.Alignment = HorizontalAlignment.Center
    pTextTwo.BorderVisible = True
    pTextTwo.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwo.Bounds = New Rectangle(12, 156, 48, 26)
    ' Products are laid out in columns: first-stage products at x 444, second-stage products at x
    ' 600, Power blocks near x 240 to 276, exponent constants near x 132 to 156, and sums at x 648
    ' to 780.
    termTwo.Bounds = New Rectangle(444, 168, 96, 60)
    ' Coefficient 2 weights s alone. termTwo takes it on Input1 and s on Input2, then feeds
    ' sumOne's Input2.
    pConstTwo.SingleValue = -94.35381F
    pConstTwo.Bounds = New Rectangle(12, 180, 96, 12)

    pTextThree.CornerStyle = CornerStyle.Square
    pTextThree.Text = "3"
    pTextThree.Alignment = HorizontalAlignment.Center
    pTextThree.BorderVisible = True
    pTextThree.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextThree.Bounds = New Rectangle(12, 192, 48, 26)
    sumOne.Bounds = New Rectangle(648, 204, 96, 84)
    ' Coefficient 3 weights s^2 through termThree, which feeds sumOne's Input3.
    pConstThree.SingleValue = 476.9089F
    pConstThree.Bounds = New Rectangle(12, 216, 96, 12)

    pTextFour.CornerStyle = CornerStyle.Square
    pTextFour.Text = "4"
    pTextFour.Alignment = HorizontalAlignment.Center
    pTextFour.BorderVisible = True
    pTextFour.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextFour.Bounds = New Rectangle(12, 228, 48, 26)
    termThree.Bounds = New Rectangle(444, 228, 96, 60)
    ' Coefficient 4 weights s^3 through termFour, which feeds sumOne's Input4. sumOne uses only
    ' Input1 to Input4, because the D^0 terms number four: one constant and three products.
    pConstFour.SingleValue = -286.7536F
    pConstFour.Bounds = New Rectangle(12, 252, 96, 12)

    pTextFive.CornerStyle = CornerStyle.Square
    pTextFive.Text = "5"
    pTextFive.Alignment = HorizontalAlignment.Center
    pTextFive.BorderVisible = True
    pTextFive.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextFive.Bounds = New Rectangle(12, 264, 48, 26)
    ' Coefficient 5 weights D alone. It enters termFive on Input2, and D enters on Input1, so in
    ' the D^1 terms the coefficient sits on the second input.
    pConstFive.SingleValue = -5.800554F
    pConstFive.Bounds = New Rectangle(12, 288, 96, 12)
    termFour.Bounds = New Rectangle(444, 288, 96, 60)
    sumTwo.Bounds = New Rectangle(780, 288, 96, 96)

    pTextSix.CornerStyle = CornerStyle.Square
    pTextSix.Text = "6"
    pTextSix.Alignment = HorizontalAlignment.Center
    pTextSix.BorderVisible = True
    pTextSix.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextSix.Bounds = New Rectangle(12, 300, 48, 26)
    ' Coefficient 6 weights D s. termSixA forms D times s and termSix multiplies that by the
    ' coefficient. For D = 10 and s = 2 this gives 20, then 20 × 56.5605 = 1131.21.
    pConstSix.SingleValue = 56.5605F
    pConstSix.Bounds = New Rectangle(12, 324, 96, 12)
    vpRootSquared.Bounds = New Rectangle(252, 324, 108, 60)

    pTextSeven.CornerStyle = CornerStyle.Square
    pTextSeven.Text = "7"
    pTextSeven.Alignment = HorizontalAlignment.Center
    pTextSeven.BorderVisible = True
    pTextSeven.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextSeven.Bounds = New Rectangle(12, 336, 48, 26)
    termFive.Bounds = New Rectangle(444, 348, 96, 60)
    ' Coefficient 7 weights D s^2, which termSevenA forms before termSeven applies the
    ' coefficient.
    pConstSeven.SingleValue = -193.5352F
    pConstSeven.Bounds = New Rectangle(12, 360, 96, 12)
    ' vpRootSquared and vpRootCubed raise the square root, not the velocity pressure. For a
    ' velocity pressure of 4, s is 2, vpRootSquared gives 4 and vpRootCubed gives 8. The
    ' coefficients are therefore paired with powers of s, not with powers of the pressure.
    vpRootSquaredExponent.SingleValue = 2.0F
    ' The exponent constants sit at x 132 to 156, between the coefficient column and their Power
    ' blocks.
    vpRootSquaredExponent.Bounds = New Rectangle(132, 360, 96, 12)

    pTextEight.CornerStyle = CornerStyle.Square
    pTextEight.Text = "8"
    pTextEight.Alignment = HorizontalAlignment.Center
    pTextEight.BorderVisible = True
    pTextEight.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextEight.Bounds = New Rectangle(12, 372, 48, 26)
    termSix.Bounds = New Rectangle(600, 384, 96, 60)
    ' Coefficient 8 weights D s^3 through termEightA and termEight. It completes the D^1 terms in
    ' sumTwo's Input5.
    pConstEight.SingleValue = 106.3506F
    pConstEight.Bounds = New Rectangle(12, 396, 96, 12)
    ' A Power block of exponent 3 on s, so vpRootCubed gives the velocity pressure to the 1.5
    ' power, not its cube.
    vpRootCubedExponent.SingleValue = 3.0F
    vpRootCubedExponent.Bounds = New Rectangle(132, 396, 96, 12)

    pTextNine.CornerStyle = CornerStyle.Square
    pTextNine.Text = "9"
    pTextNine.Alignment = HorizontalAlignment.Center
    pTextNine.BorderVisible = True
    pTextNine.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextNine.Bounds = New Rectangle(12, 408, 48, 26)
    termSixA.Bounds = New Rectangle(444, 408, 96, 60)
    ' Coefficient 9 weights D^2 alone through termNine. For D = 10 and s = 1, the four D^2 terms
    ' sum to 100 × (0.8016402 - 6.774459 + 21.41429 - 11.21345) = 422.80212.
    pConstNine.SingleValue = 0.8016402F
    pConstNine.Bounds = New Rectangle(12, 432, 96, 12)
    vpRootCubed.Bounds = New Rectangle(240, 432, 108, 60)

    pTextTen.CornerStyle = CornerStyle.Square
    pTextTen.Text = "10"
    pTextTen.Alignment = HorizontalAlignment.Center
    pTextTen.BorderVisible = True
    pTextTen.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTen.Bounds = New Rectangle(12, 444, 48, 26)
    termSeven.Bounds = New Rectangle(600, 444, 96, 60)
    ' Coefficient 10 weights s D^2. termTenA forms the coefficient times D^2 and termTen
    ' multiplies that by s.
    pConstTen.SingleValue = -6.774459F
    pConstTen.Bounds = New Rectangle(12, 468, 96, 12)
    termSevenA.Bounds = New Rectangle(444, 468, 96, 60)

    pTextEleven.CornerStyle = CornerStyle.Square
    pTextEleven.Text = "11"
    pTextEleven.Alignment = HorizontalAlignment.Center
    pTextEleven.BorderVisible = True
    pTextEleven.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextEleven.Bounds = New Rectangle(12, 480, 48, 26)
    pConstEleven.SingleValue = 21.41429F
    pConstEleven.Bounds = New Rectangle(12, 504, 96, 12)
    termEight.Bounds = New Rectangle(600, 504, 96, 60)

    pTextTwelve.CornerStyle = CornerStyle.Square
    pTextTwelve.Text = "12"
    pTextTwelve.Alignment = HorizontalAlignment.Center
    pTextTwelve.BorderVisible = True
    pTextTwelve.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwelve.Bounds = New Rectangle(12, 516, 48, 26)
    termEightA.Bounds = New Rectangle(444, 528, 96, 60)
    ' Coefficient 12 weights s^3 D^2 through termTwelveA and termTwelve. It completes sumThree.
    pConstTwelve.SingleValue = -11.21345F
    pConstTwelve.Bounds = New Rectangle(12, 540, 96, 12)

    pTextThirteen.CornerStyle = CornerStyle.Square
    pTextThirteen.Text = "13"
    pTextThirteen.Alignment = HorizontalAlignment.Center
    pTextThirteen.BorderVisible = True
    pTextThirteen.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextThirteen.Bounds = New Rectangle(12, 552, 48, 26)
    ' Coefficient 13 weights D^3 alone through termThirteen. Coefficients 14 to 16 then add s, s^2
    ' and s^3 to that power of D.
    pConstThirteen.SingleValue = -0.04019945F
    pConstThirteen.Bounds = New Rectangle(12, 576, 96, 12)

    pTextFourteen.CornerStyle = CornerStyle.Square
    pTextFourteen.Text = "14"
    pTextFourteen.Alignment = HorizontalAlignment.Center
    pTextFourteen.BorderVisible = True
    pTextFourteen.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextFourteen.Bounds = New Rectangle(12, 588, 48, 26)
    termNine.Bounds = New Rectangle(444, 600, 96, 60)
    sumThree.Bounds = New Rectangle(756, 600, 96, 96)
    pConstFourteen.SingleValue = 0.3418872F
    pConstFourteen.Bounds = New Rectangle(12, 612, 96, 12)

    pTextFifteen.CornerStyle = CornerStyle.Square
    pTextFifteen.Text = "15"
    pTextFifteen.Alignment = HorizontalAlignment.Center
    pTextFifteen.BorderVisible = True
    pTextFifteen.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextFifteen.Bounds = New Rectangle(12, 624, 48, 26)
    termTen.Bounds = New Rectangle(600, 624, 96, 60)
    pConstFifteen.SingleValue = -0.9343175F
    pConstFifteen.Bounds = New Rectangle(12, 648, 96, 12)

    pTextSixteen.CornerStyle = CornerStyle.Square
    pTextSixteen.Text = "16"
    pTextSixteen.Alignment = HorizontalAlignment.Center
    pTextSixteen.BorderVisible = True
    pTextSixteen.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextSixteen.Bounds = New Rectangle(12, 660, 48, 26)
    termTenA.Bounds = New Rectangle(444, 660, 96, 60)
    pConstSixteen.SingleValue = 0.4751766F
    pConstSixteen.Bounds = New Rectangle(12, 684, 96, 12)
    termEleven.Bounds = New Rectangle(600, 684, 96, 60)

    pTextSeventeen.CornerStyle = CornerStyle.Square
    pTextSeventeen.Text = "17"
    pTextSeventeen.Alignment = HorizontalAlignment.Center
    pTextSeventeen.BorderVisible = True
    pTextSeventeen.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextSeventeen.Bounds = New Rectangle(12, 696, 48, 26)
    dpSquared.Bounds = New Rectangle(252, 696, 108, 60)
    ' Coefficient 17 weights D^4 alone through termSeventeen. The coefficients get much smaller as
    ' the power of D rises, because D^4 and above quickly grow large.
    pConstSeventeen.SingleValue = 0.0009070472F
    pConstSeventeen.Bounds = New Rectangle(12, 720, 96, 12)
    termElevenA.Bounds = New Rectangle(444, 720, 96, 60)

    pTextEighteen.CornerStyle = CornerStyle.Square
    pTextEighteen.Text = "18"
    pTextEighteen.Alignment = HorizontalAlignment.Center
    pTextEighteen.BorderVisible = True
    pTextEighteen.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextEighteen.Bounds = New Rectangle(12, 732, 48, 26)
    ' Exponent 2 for dpSquared. Each dp exponent constant is linked only to the Exponent port of
    ' its own Power block.
    dpSquaredExponent.SingleValue = 2.0F
    dpSquaredExponent.Bounds = New Rectangle(132, 732, 96, 12)
    termTwelve.Bounds = New Rectangle(600, 744, 96, 60)
    pConstEighteen.SingleValue = -0.007300501F
    pConstEighteen.Bounds = New Rectangle(12, 756, 96, 12)

    pTextNineteen.CornerStyle = CornerStyle.Square
    pTextNineteen.Text = "19"
    pTextNineteen.Alignment = HorizontalAlignment.Center
    pTextNineteen.BorderVisible = True
    pTextNineteen.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextNineteen.Bounds = New Rectangle(12, 768, 48, 26)
    termTwelveA.Bounds = New Rectangle(444, 780, 96, 60)
    pConstNineteen.SingleValue = 0.01891009F
    pConstNineteen.Bounds = New Rectangle(12, 792, 96, 12)

    pTextTwenty.CornerStyle = CornerStyle.Square
    pTextTwenty.Text = "20"
    pTextTwenty.Alignment = HorizontalAlignment.Center
    pTextTwenty.BorderVisible = True
    pTextTwenty.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwenty.Bounds = New Rectangle(12, 804, 48, 26)
    dpCubed.Bounds = New Rectangle(264, 816, 108, 60)
    pConstTwenty.SingleValue = -0.009420341F
    pConstTwenty.Bounds = New Rectangle(12, 828, 96, 12)

    pTextTwentyOne.CornerStyle = CornerStyle.Square
    pTextTwentyOne.Text = "21"
    pTextTwentyOne.Alignment = HorizontalAlignment.Center
    pTextTwentyOne.BorderVisible = True
    pTextTwentyOne.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwentyOne.Bounds = New Rectangle(12, 840, 48, 26)
    termThirteen.Bounds = New Rectangle(444, 840, 96, 60)
    dpCubedExponent.SingleValue = 3.0F
    dpCubedExponent.Bounds = New Rectangle(144, 852, 96, 12)
    ' Coefficient 21 weights D^5 alone through termTwentyOne, which feeds sumSeven's Input2.
    pConstTwentyOne.SingleValue = -9.261056E-06F
    pConstTwentyOne.Bounds = New Rectangle(12, 864, 96, 12)
    termFourteen.Bounds = New Rectangle(600, 864, 96, 60)
    sumFour.Bounds = New Rectangle(756, 864, 96, 96)

    pTextTwentyTwo.CornerStyle = CornerStyle.Square
    pTextTwentyTwo.Text = "22"
    pTextTwentyTwo.Alignment = HorizontalAlignment.Center
    pTextTwentyTwo.BorderVisible = True
    pTextTwentyTwo.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwentyTwo.Bounds = New Rectangle(12, 876, 48, 26)
    dpFourth.Bounds = New Rectangle(264, 876, 108, 60)
    pConstTwentyTwo.SingleValue = 7.251529E-05F
    pConstTwentyTwo.Bounds = New Rectangle(12, 900, 96, 12)
    termFourteenA.Bounds = New Rectangle(444, 900, 96, 60)

    pTextTwentyThree.CornerStyle = CornerStyle.Square
    pTextTwentyThree.Text = "23"
    pTextTwentyThree.Alignment = HorizontalAlignment.Center
    pTextTwentyThree.BorderVisible = True
    pTextTwentyThree.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwentyThree.Bounds = New Rectangle(12, 912, 48, 26)
    ' Exponent 4 for dpFourth. Changing this value changes the power of D used by all four D^4
    ' terms at once.
    dpFourthExponent.SingleValue = 4.0F
    dpFourthExponent.Bounds = New Rectangle(156, 912, 96, 12)
    termFifteen.Bounds = New Rectangle(600, 924, 96, 60)
    pConstTwentyThree.SingleValue = -0.000178097F
    pConstTwentyThree.Bounds = New Rectangle(12, 936, 96, 12)

    pTextTwentyFour.CornerStyle = CornerStyle.Square
    pTextTwentyFour.Text = "24"
    pTextTwentyFour.Alignment = HorizontalAlignment.Center
    pTextTwentyFour.BorderVisible = True
    pTextTwentyFour.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwentyFour.Bounds = New Rectangle(12, 948, 48, 26)
    termFifteenA.Bounds = New Rectangle(444, 960, 96, 60)
    pConstTwentyFour.SingleValue = 8.732066E-05F
    pConstTwentyFour.Bounds = New Rectangle(12, 972, 96, 12)
    dpFifth.Bounds = New Rectangle(276, 972, 108, 60)

    pTextTwentyFive.CornerStyle = CornerStyle.Square
    pTextTwentyFive.Text = "25"
    pTextTwentyFive.Alignment = HorizontalAlignment.Center
    pTextTwentyFive.BorderVisible = True
    pTextTwentyFive.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwentyFive.Bounds = New Rectangle(12, 984, 48, 26)
    termSixteen.Bounds = New Rectangle(600, 984, 96, 60)
    ' Coefficient 25 weights D^6 alone through termTwentyFive. For D = 10, dpSixth gives
    ' 1,000,000, and the term adds 0.03483347 to sumSix.
    pConstTwentyFive.SingleValue = 3.483347E-08F
    pConstTwentyFive.Bounds = New Rectangle(12, 1008, 96, 12)
    dpFifthExponent.SingleValue = 5.0F
    dpFifthExponent.Bounds = New Rectangle(156, 1008, 96, 12)

    pTextTwentySix.CornerStyle = CornerStyle.Square
    pTextTwentySix.Text = "26"
    pTextTwentySix.Alignment = HorizontalAlignment.Center
    pTextTwentySix.BorderVisible = True
    pTextTwentySix.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwentySix.Bounds = New Rectangle(12, 1020, 48, 26)
    termSixteenA.Bounds = New Rectangle(444, 1020, 96, 60)
    dpSixth.Bounds = New Rectangle(276, 1032, 108, 60)
    pConstTwentySix.SingleValue = -2.71445E-07F
    pConstTwentySix.Bounds = New Rectangle(12, 1044, 96, 12)

    pTextTwentySeven.CornerStyle = CornerStyle.Square
    pTextTwentySeven.Text = "27"
    pTextTwentySeven.Alignment = HorizontalAlignment.Center
    pTextTwentySeven.BorderVisible = True
    pTextTwentySeven.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwentySeven.Bounds = New Rectangle(12, 1056, 48, 26)
    ' Exponent 6 for dpSixth, which feeds all four D^6 terms.
    dpSixthExponent.SingleValue = 6.0F
    dpSixthExponent.Bounds = New Rectangle(156, 1068, 96, 12)
    pConstTwentySeven.SingleValue = 6.310497E-07F
    pConstTwentySeven.Bounds = New Rectangle(12, 1080, 96, 12)
    termSeventeen.Bounds = New Rectangle(444, 1080, 96, 60)

    pTextTwentyEight.CornerStyle = CornerStyle.Square
    pTextTwentyEight.Text = "28"
    pTextTwentyEight.Alignment = HorizontalAlignment.Center
    pTextTwentyEight.BorderVisible = True
    pTextTwentyEight.Font = New Font("Arial", 16.0F, FontStyle.Regular)
    pTextTwentyEight.Bounds = New Rectangle(12, 1092, 48, 26)
    termEighteen.Bounds = New Rectangle(600, 1104, 96, 60)
    pConstTwentyEight.SingleValue = -3.057189E-07F
    pConstTwentyEight.Bounds = New Rectangle(12, 1116, 96, 12)

    ' From here down, the blocks have no label or constant pair beside them, so their positions
    ' break the 36-pixel pattern above.
    sumFive.Bounds = New Rectangle(780, 1128, 96, 96)
    termEighteenA.Bounds = New Rectangle(444, 1140, 96, 60)
    termNineteen.Bounds = New Rectangle(600, 1164, 96, 60)
    termNineteenA.Bounds = New Rectangle(444, 1200, 96, 60)
    ' The D^6 products sit in the left columns at x 36 and 192, below the end of the label column.
    ' termTwentyFive is the D^6 term with no s factor.
    termTwentyFive.Bounds = New Rectangle(36, 1212, 96, 60)
    termTwentySix.Bounds = New Rectangle(192, 1224, 96, 60)
    termTwenty.Bounds = New Rectangle(600, 1224, 96, 60)
    sumSix.Bounds = New Rectangle(780, 1236, 96, 96)
    termTwentyA.Bounds = New Rectangle(444, 1260, 96, 60)
    termTwentySixA.Bounds = New Rectangle(36, 1272, 96, 60)
    termTwentySeven.Bounds = New Rectangle(192, 1284, 96, 60)
    termTwentySevenA.Bounds = New Rectangle(36, 1332, 96, 60)
    termTwentyOne.Bounds = New Rectangle(444, 1332, 96, 60)
    termTwentyEight.Bounds = New Rectangle(192, 1344, 96, 60)
    termTwentyTwo.Bounds = New Rectangle(600, 1344, 96, 60)
    sumSeven.Bounds = New Rectangle(780, 1344, 96, 96)
    termTwentyEightA.Bounds = New Rectangle(36, 1392, 96, 60)
    termTwentyTwoA.Bounds = New Rectangle(444, 1392, 96, 60)
    termTwentyThree.Bounds = New Rectangle(600, 1404, 96, 60)
    termTwentyThreeA.Bounds = New Rectangle(444, 1452, 96, 60)
    termTwentyFour.Bounds = New Rectangle(600, 1464, 96, 60)
    termTwentyFourA.Bounds = New Rectangle(444, 1512, 96, 60)
    ' outputSelect, belowFloor and floorConstant sit at the bottom right, below sumSeven, which
    ' feeds them.
    outputSelect.Bounds = New Rectangle(960, 1524, 96, 72)
    belowFloor.Bounds = New Rectangle(816, 1596, 120, 60)
    ' Only the position of floorConstant is set in this method, so it holds the constant's
    ' default value. That value is the floor of the output and is also the comparison threshold.
    floorConstant.Bounds = New Rectangle(636, 1680, 96, 12)

    'Add Shapes
    Shapes.Add(vpRoot)
    ' Shapes are registered in the same order they were declared, and all of them are added before
    ' the first link is created.
    Shapes.Add(pTextOne)
    Shapes.Add(pConstOne)
    Shapes.Add(pTextTwo)
    Shapes.Add(termTwo)
    Shapes.Add(pConstTwo)
    Shapes.Add(pTextThree)
    Shapes.Add(sumOne)
    Shapes.Add(pConstThree)
    Shapes.Add(pTextFour)
    Shapes.Add(termThree)
    Shapes.Add(pConstFour)
    Shapes.Add(pTextFive)
    Shapes.Add(pConstFive)
    Shapes.Add(termFour)
    Shapes.Add(sumTwo)
    Shapes.Add(pTextSix)
    Shapes.Add(pConstSix)
    Shapes.Add(vpRootSquared)
    Shapes.Add(pTextSeven)
    Shapes.Add(termFive)
    Shapes.Add(pConstSeven)
    Shapes.Add(vpRootSquaredExponent)
    Shapes.Add(pTextEight)
    Shapes.Add(termSix)
    Shapes.Add(pConstEight)
    Shapes.Add(vpRootCubedExponent)
    Shapes.Add(pTextNine)
    Shapes.Add(termSixA)
    Shapes.Add(pConstNine)
    Shapes.Add(vpRootCubed)
    Shapes.Add(pTextTen)
    Shapes.Add(termSeven)
    Shapes.Add(pConstTen)
    Shapes.Add(termSevenA)
    Shapes.Add(pTextEleven)
    Shapes.Add(pConstEleven)
    Shapes.Add(termEight)
    Shapes.Add(pTextTwelve)
    Shapes.Add(termEightA)
    Shapes.Add(pConstTwelve)
    Shapes.Add(pTextThirteen)
    Shapes.Add(pConstThirteen)
    Shapes.Add(pTextFourteen)
    Shapes.Add(termNine)
    Shapes.Add(sumThree)
    Shapes.Add(pConstFourteen)
    Shapes.Add(pTextFifteen)
    Shapes.Add(termTen)
    Shapes.Add(pConstFifteen)
    Shapes.Add(pTextSixteen)
    Shapes.Add(termTenA)
    Shapes.Add(pConstSixteen)
    Shapes.Add(termEleven)
    Shapes.Add(pTextSeventeen)
    Shapes.Add(dpSquared)
    Shapes.Add(pConstSeventeen)
    Shapes.Add(termElevenA)
    Shapes.Add(pTextEighteen)
    Shapes.Add(dpSquaredExponent)
    Shapes.Add(termTwelve)
    Shapes.Add(pConstEighteen)
    Shapes.Add(pTextNineteen)
    Shapes.Add(termTwelveA)
    Shapes.Add(pConstNineteen)
    Shapes.Add(pTextTwenty)
    Shapes.Add(dpCubed)
    Shapes.Add(pConstTwenty)
    Shapes.Add(pTextTwentyOne)
    Shapes.Add(termThirteen)
    Shapes.Add(dpCubedExponent)
    Shapes.Add(pConstTwentyOne)
    Shapes.Add(termFourteen)
    Shapes.Add(sumFour)
    Shapes.Add(pTextTwentyTwo)
    Shapes.Add(dpFourth)
    Shapes.Add(pConstTwentyTwo)
    Shapes.Add(termFourteenA)
    Shapes.Add(pTextTwentyThree)
    Shapes.Add(dpFourthExponent)
    Shapes.Add(termFifteen)
    Shapes.Add(pConstTwentyThree)
    Shapes.Add(pTextTwentyFour)
    Shapes.Add(termFifteenA)
    Shapes.Add(pConstTwentyFour)
    Shapes.Add(dpFifth)
    Shapes.Add(pTextTwentyFive)
    Shapes.Add(termSixteen)
    Shapes.Add(pConstTwentyFive)
    Shapes.Add(dpFifthExponent)
    Shapes.Add(pTextTwentySix)
    Shapes.Add(termSixteenA)
    Shapes.Add(dpSixth)
    Shapes.Add(pConstTwentySix)
    Shapes.Add(pTextTwentySeven)
    Shapes.Add(dpSixthExponent)
    Shapes.Add(pConstTwentySeven)
    Shapes.Add(termSeventeen)
    Shapes.Add(pTextTwentyEight)
    Shapes.Add(termEighteen)
    Shapes.Add(pConstTwentyEight)
    Shapes.Add(sumFive)
    Shapes.Add(termEighteenA)
    Shapes.Add(termNineteen)
    Shapes.Add(termNineteenA)
    Shapes.Add(termTwentyFive)
    Shapes.Add(termTwentySix)
    Shapes.Add(termTwenty)
    Shapes.Add(sumSix)
    Shapes.Add(termTwentyA)
    Shapes.Add(termTwentySixA)
    Shapes.Add(termTwentySeven)
    Shapes.Add(termTwentySevenA)
    Shapes.Add(termTwentyOne)
    Shapes.Add(termTwentyEight)
    Shapes.Add(termTwentyTwo)
    Shapes.Add(sumSeven)
    Shapes.Add(termTwentyEightA)
    Shapes.Add(termTwentyTwoA)
    Shapes.Add(termTwentyThree)
    Shapes.Add(termTwentyThreeA)
    Shapes.Add(termTwentyFour)
    Shapes.Add(termTwentyFourA)
    Shapes.Add(outputSelect)
    Shapes.Add(belowFloor)
    Shapes.Add(floorConstant)

    'Create Links
    Block.CreateLink(vpRoot.OutputPorts("Output"), termTwo.InputPorts("Input2"))
    ' vpRoot fans out to nine ports: the two Power blocks and the seven blocks that apply the s
    ' factor, one for each power of D.
    Block.CreateLink(vpRoot.OutputPorts("Output"), vpRootSquared.InputPorts("Input"))
    Block.CreateLink(vpRoot.OutputPorts("Output"), vpRootCubed.InputPorts("Input"))
    Block.CreateLink(vpRoot.OutputPorts("Output"), termSixA.InputPorts("Input2"))
    Block.CreateLink(vpRoot.OutputPorts("Output"), termTen.InputPorts("Input2"))
    Block.CreateLink(vpRoot.OutputPorts("Output"), termFourteen.InputPorts("Input2"))
    Block.CreateLink(vpRoot.OutputPorts("Output"), termEighteen.InputPorts("Input2"))
    Block.CreateLink(vpRoot.OutputPorts("Output"), termTwentyTwo.InputPorts("Input2"))
    Block.CreateLink(vpRoot.OutputPorts("Output"), termTwentySix.InputPorts("Input2"))
    ' The constant term has no multiply, so pConstOne links straight into the first Add.
    Block.CreateLink(pConstOne.OutputPorts("Output"), sumOne.InputPorts("Input1"))
    Block.CreateLink(termTwo.OutputPorts("Output"), sumOne.InputPorts("Input2"))
    Block.CreateLink(pConstTwo.OutputPorts("Output"), termTwo.InputPorts("Input1"))
    ' The chain of sums starts here. Each sum's output goes only to the next sum's Input1, so
    ' removing one link in the chain drops every power of D added before it.
    Block.CreateLink(sumOne.OutputPorts("Output"), sumTwo.InputPorts("Input1"))
    Block.CreateLink(pConstThree.OutputPorts("Output"), termThree.InputPorts("Input1"))
    Block.CreateLink(termThree.OutputPorts("Output"), sumOne.InputPorts("Input3"))
    Block.CreateLink(pConstFour.OutputPorts("Output"), termFour.InputPorts("Input1"))
    Block.CreateLink(pConstFive.OutputPorts("Output"), termFive.InputPorts("Input2"))
    Block.CreateLink(termFour.OutputPorts("Output"), sumOne.InputPorts("Input4"))
    Block.CreateLink(sumTwo.OutputPorts("Output"), sumThree.InputPorts("Input1"))
    Block.CreateLink(pConstSix.OutputPorts("Output"), termSix.InputPorts("Input2"))
    ' vpRootSquared supplies the s^2 factor for each of the seven rows, one block per row: termThree,
    ' termSevenA, termEleven, termFifteen, termNineteen, termTwentyThree and termTwentySeven.
    Block.CreateLink(vpRootSquared.OutputPorts("Output"), termThree.InputPorts("Input2"))
    Block.CreateLink(vpRootSquared.OutputPorts("Output"), termSevenA.InputPorts("Input2"))
    Block.CreateLink(vpRootSquared.OutputPorts("Output"), termEleven.InputPorts("Input2"))
    Block.CreateLink(vpRootSquared.OutputPorts("Output"), termFifteen.InputPorts("Input2"))
    Block.CreateLink(vpRootSquared.OutputPorts("Output"), termNineteen.InputPorts("Input2"))
    Block.CreateLink(vpRootSquared.OutputPorts("Output"), termTwentyThree.InputPorts("Input2"))
    Block.CreateLink(vpRootSquared.OutputPorts("Output"), termTwentySeven.InputPorts("Input2"))
    Block.CreateLink(termFive.OutputPorts("Output"), sumTwo.InputPorts("Input2"))
    Block.CreateLink(pConstSeven.OutputPorts("Output"), termSeven.InputPorts("Input2"))
    ' Without this exponent link, vpRootSquared would have no exponent wired. Each Power block
    ' here gets its exponent only through such a link.
    Block.CreateLink(vpRootSquaredExponent.OutputPorts("Output"), vpRootSquared.InputPorts("Exponent"))
    Block.CreateLink(termSix.OutputPorts("Output"), sumTwo.InputPorts("Input3"))
    Block.CreateLink(pConstEight.OutputPorts("Output"), termEight.InputPorts("Input2"))
    Block.CreateLink(vpRootCubedExponent.OutputPorts("Output"), vpRootCubed.InputPorts("Exponent"))
    ' For the D^1 terms, the A product (D times s) goes to Input1 of its partner, and the
    ' coefficient goes to Input2.
    Block.CreateLink(termSixA.OutputPorts("Output"), termSix.InputPorts("Input1"))
    Block.CreateLink(pConstNine.OutputPorts("Output"), termNine.InputPorts("Input1"))
    ' vpRootCubed supplies the s^3 factor for each of the seven rows in the same pattern. termFour is
    ' the D^0 entry.
    Block.CreateLink(vpRootCubed.OutputPorts("Output"), termFour.InputPorts("Input2"))
    Block.CreateLink(vpRootCubed.OutputPorts("Output"), termEightA.InputPorts("Input2"))
    Block.CreateLink(vpRootCubed.OutputPorts("Output"), termTwelve.InputPorts("Input2"))
    Block.CreateLink(vpRootCubed.OutputPorts("Output"), termSixteen.InputPorts("Input2"))
    Block.CreateLink(vpRootCubed.OutputPorts("Output"), termTwenty.InputPorts("Input2"))
    Block.CreateLink(vpRootCubed.OutputPorts("Output"), termTwentyFour.InputPorts("Input2"))
    Block.CreateLink(vpRootCubed.OutputPorts("Output"), termTwentyEight.InputPorts("Input2"))
    Block.CreateLink(termSeven.OutputPorts("Output"), sumTwo.InputPorts("Input4"))
    Block.CreateLink(pConstTen.OutputPorts("Output"), termTenA.InputPorts("Input1"))
    Block.CreateLink(termSevenA.OutputPorts("Output"), termSeven.InputPorts("Input1"))
    Block.CreateLink(pConstEleven.OutputPorts("Output"), termElevenA.InputPorts("Input1"))
    Block.CreateLink(termEight.OutputPorts("Output"), sumTwo.InputPorts("Input5"))
    Block.CreateLink(termEightA.OutputPorts("Output"), termEight.InputPorts("Input1"))
    Block.CreateLink(pConstTwelve.OutputPorts("Output"), termTwelveA.InputPorts("Input1"))
    Block.CreateLink(pConstThirteen.OutputPorts("Output"), termThirteen.InputPorts("Input1"))
    Block.CreateLink(termNine.OutputPorts("Output"), sumThree.InputPorts("Input2"))
    Block.CreateLink(sumThree.OutputPorts("Output"), sumFour.InputPorts("Input1"))
    Block.CreateLink(pConstFourteen.OutputPorts("Output"), termFourteenA.InputPorts("Input1"))
    Block.CreateLink(termTen.OutputPorts("Output"), sumThree.InputPorts("Input3"))
    Block.CreateLink(pConstFifteen.OutputPorts("Output"), termFifteenA.InputPorts("Input1"))
    Block.CreateLink(termTenA.OutputPorts("Output"), termTen.InputPorts("Input1"))
    Block.CreateLink(pConstSixteen.OutputPorts("Output"), termSixteenA.InputPorts("Input1"))
    Block.CreateLink(termEleven.OutputPorts("Output"), sumThree.InputPorts("Input4"))
    ' dpSquared feeds the four D^2 terms, one for each power of s from 0 to 3: termNine, termTenA,
    ' termElevenA and termTwelveA.
    Block.CreateLink(dpSquared.OutputPorts("Output"), termNine.InputPorts("Input2"))
    Block.CreateLink(dpSquared.OutputPorts("Output"), termTenA.InputPorts("Input2"))
    Block.CreateLink(dpSquared.OutputPorts("Output"), termElevenA.InputPorts("Input2"))
    Block.CreateLink(dpSquared.OutputPorts("Output"), termTwelveA.InputPorts("Input2"))
    Block.CreateLink(pConstSeventeen.OutputPorts("Output"), termSeventeen.InputPorts("Input1"))
    Block.CreateLink(termElevenA.OutputPorts("Output"), termEleven.InputPorts("Input1"))
    Block.CreateLink(dpSquaredExponent.OutputPorts("Output"), dpSquared.InputPorts("Exponent"))
    Block.CreateLink(termTwelve.OutputPorts("Output"), sumThree.InputPorts("Input5"))
    Block.CreateLink(pConstEighteen.OutputPorts("Output"), termEighteenA.InputPorts("Input1"))
    Block.CreateLink(termTwelveA.OutputPorts("Output"), termTwelve.InputPorts("Input1"))
    Block.CreateLink(pConstNineteen.OutputPorts("Output"), termNineteenA.InputPorts("Input1"))
    ' dpCubed feeds the D^3 terms the same way: termThirteen, termFourteenA, termFifteenA and
    ' termSixteenA.
    Block.CreateLink(dpCubed.OutputPorts("Output"), termThirteen.InputPorts("Input2"))
    Block.CreateLink(dpCubed.OutputPorts("Output"), termFourteenA.InputPorts("Input2"))
    Block.CreateLink(dpCubed.OutputPorts("Output"), termFifteenA.InputPorts("Input2"))
    Block.CreateLink(dpCubed.OutputPorts("Output"), termSixteenA.InputPorts("Input2"))
    Block.CreateLink(pConstTwenty.OutputPorts("Output"), termTwentyA.InputPorts("Input1"))
    Block.CreateLink(termThirteen.OutputPorts("Output"), sumFour.InputPorts("Input2"))
    Block.CreateLink(dpCubedExponent.OutputPorts("Output"), dpCubed.InputPorts("Exponent"))
    Block.CreateLink(pConstTwentyOne.OutputPorts("Output"), termTwentyOne.InputPorts("Input1"))
    Block.CreateLink(termFourteen.OutputPorts("Output"), sumFour.InputPorts("Input3"))
    Block.CreateLink(sumFour.OutputPorts("Output"), sumFive.InputPorts("Input1"))
    ' dpFourth feeds termSeventeen, termEighteenA, termNineteenA and termTwentyA, the D^4 terms
    ' that end in sumFive.
    Block.CreateLink(dpFourth.OutputPorts("Output"), termSeventeen.InputPorts("Input2"))
    Block.CreateLink(dpFourth.OutputPorts("Output"), termEighteenA.InputPorts("Input2"))
    Block.CreateLink(dpFourth.OutputPorts("Output"), termNineteenA.InputPorts("Input2"))
    Block.CreateLink(dpFourth.OutputPorts("Output"), termTwentyA.InputPorts("Input2"))
    Block.CreateLink(pConstTwentyTwo.OutputPorts("Output"), termTwentyTwoA.InputPorts("Input1"))
    Block.CreateLink(termFourteenA.OutputPorts("Output"), termFourteen.InputPorts("Input1"))
    Block.CreateLink(dpFourthExponent.OutputPorts("Output"), dpFourth.InputPorts("Exponent"))
    Block.CreateLink(termFifteen.OutputPorts("Output"), sumFour.InputPorts("Input4"))
    Block.CreateLink(pConstTwentyThree.OutputPorts("Output"), termTwentyThreeA.InputPorts("Input1"))
    Block.CreateLink(termFifteenA.OutputPorts("Output"), termFifteen.InputPorts("Input1"))
    Block.CreateLink(pConstTwentyFour.OutputPorts("Output"), termTwentyFourA.InputPorts("Input1"))
    ' dpFifth feeds termTwentyOne, termTwentyTwoA, termTwentyThreeA and termTwentyFourA, the D^5
    ' terms that end in sumSeven.
    Block.CreateLink(dpFifth.OutputPorts("Output"), termTwentyOne.InputPorts("Input2"))
    Block.CreateLink(dpFifth.OutputPorts("Output"), termTwentyTwoA.InputPorts("Input2"))
    Block.CreateLink(dpFifth.OutputPorts("Output"), termTwentyThreeA.InputPorts("Input2"))
    Block.CreateLink(dpFifth.OutputPorts("Output"), termTwentyFourA.InputPorts("Input2"))
    Block.CreateLink(termSixteen.OutputPorts("Output"), sumFour.InputPorts("Input5"))
    Block.CreateLink(pConstTwentyFive.OutputPorts("Output"), termTwentyFive.InputPorts("Input1"))
    Block.CreateLink(dpFifthExponent.OutputPorts("Output"), dpFifth.InputPorts("Exponent"))
    Block.CreateLink(termSixteenA.OutputPorts("Output"), termSixteen.InputPorts("Input1"))
    ' dpSixth feeds termTwentyFive, termTwentySevenA, termTwentyEightA and termTwentySixA, the D^6
    ' terms that end in sumSix.
    Block.CreateLink(dpSixth.OutputPorts("Output"), termTwentyFive.InputPorts("Input2"))
    Block.CreateLink(dpSixth.OutputPorts("Output"), termTwentySevenA.InputPorts("Input2"))
    Block.CreateLink(dpSixth.OutputPorts("Output"), termTwentyEightA.InputPorts("Input2"))
    Block.CreateLink(dpSixth.OutputPorts("Output"), termTwentySixA.InputPorts("Input2"))
    Block.CreateLink(pConstTwentySix.OutputPorts("Output"), termTwentySixA.InputPorts("Input1"))
    Block.CreateLink(dpSixthExponent.OutputPorts("Output"), dpSixth.InputPorts("Exponent"))
    Block.CreateLink(pConstTwentySeven.OutputPorts("Output"), termTwentySevenA.InputPorts("Input1"))
    Block.CreateLink(termSeventeen.OutputPorts("Output"), sumFive.InputPorts("Input2"))
    Block.CreateLink(termEighteen.OutputPorts("Output"), sumFive.InputPorts("Input3"))
    Block.CreateLink(pConstTwentyEight.OutputPorts("Output"), termTwentyEightA.InputPorts("Input1"))
    ' The D^4 total moves on to sumSix, so the D^6 terms are added before the D^5 terms.
    Block.CreateLink(sumFive.OutputPorts("Output"), sumSix.InputPorts("Input1"))
    Block.CreateLink(termEighteenA.OutputPorts("Output"), termEighteen.InputPorts("Input1"))
    Block.CreateLink(termNineteen.OutputPorts("Output"), sumFive.InputPorts("Input4"))
    Block.CreateLink(termNineteenA.OutputPorts("Output"), termNineteen.InputPorts("Input1"))
    Block.CreateLink(termTwentyFive.OutputPorts("Output"), sumSix.InputPorts("Input2"))
    Block.CreateLink(termTwentySix.OutputPorts("Output"), sumSix.InputPorts("Input3"))
    Block.CreateLink(termTwenty.OutputPorts("Output"), sumFive.InputPorts("Input5"))
    ' sumSix's total, now covering D^0 to D^4 and D^6, enters sumSeven, which then adds the four
    ' D^5 terms.
    Block.CreateLink(sumSix.OutputPorts("Output"), sumSeven.InputPorts("Input1"))
    Block.CreateLink(termTwentyA.OutputPorts("Output"), termTwenty.InputPorts("Input1"))
    Block.CreateLink(termTwentySixA.OutputPorts("Output"), termTwentySix.InputPorts("Input1"))
    Block.CreateLink(termTwentySeven.OutputPorts("Output"), sumSix.InputPorts("Input4"))
    Block.CreateLink(termTwentySevenA.OutputPorts("Output"), termTwentySeven.InputPorts("Input1"))
    Block.CreateLink(termTwentyOne.OutputPorts("Output"), sumSeven.InputPorts("Input2"))
    Block.CreateLink(termTwentyEight.OutputPorts("Output"), sumSix.InputPorts("Input5"))
    Block.CreateLink(termTwentyTwo.OutputPorts("Output"), sumSeven.InputPorts("Input3"))
    ' The complete polynomial goes to belowFloor's Input1, where it is compared with floorConstant
    ' on Input2.
    Block.CreateLink(sumSeven.OutputPorts("Output"), belowFloor.InputPorts("Input1"))
    ' The same total also reaches outputSelect on Input0. The comparison decides only which input
    ' passes through, not what value it carries.
    Block.CreateLink(sumSeven.OutputPorts("Output"), outputSelect.InputPorts("Input0"))
    Block.CreateLink(termTwentyEightA.OutputPorts("Output"), termTwentyEight.InputPorts("Input1"))
    Block.CreateLink(termTwentyTwoA.OutputPorts("Output"), termTwentyTwo.InputPorts("Input1"))
    Block.CreateLink(termTwentyThree.OutputPorts("Output"), sumSeven.InputPorts("Input4"))
    Block.CreateLink(termTwentyThreeA.OutputPorts("Output"), termTwentyThree.InputPorts("Input1"))
    Block.CreateLink(termTwentyFour.OutputPorts("Output"), sumSeven.InputPorts("Input5"))
    Block.CreateLink(termTwentyFourA.OutputPorts("Output"), termTwentyFour.InputPorts("Input1"))
    ' This is the only link to the exported output, so every result leaves through outputSelect.
    ' The port name must match the CreateExportedOutput call.
    Block.CreateLink(outputSelect.OutputPorts("Output"), OutputPorts("Airflow Calculation"))
    ' The comparison result drives Select. The polynomial is on Input0 and the floor value on
    ' Input1.
    Block.CreateLink(belowFloor.OutputPorts("Output"), outputSelect.InputPorts("Select"))
    Block.CreateLink(floorConstant.OutputPorts("Output"), belowFloor.InputPorts("Input2"))
    ' floorConstant feeds both the comparison and the multiplexer, so one value sets both the
    ' threshold and the output that replaces the polynomial.
    Block.CreateLink(floorConstant.OutputPorts("Output"), outputSelect.InputPorts("Input1"))

    ' The velocity pressure reaches the polynomial only through vpRoot. No other block reads it, so
    ' every fitted term depends on its square root.
    Block.CreateLink(InputPorts("Velocity Pressure"), vpRoot.InputPorts("Input"))

    ' D feeds the four D^1 products and the five Power blocks. No other block reads this input, so
    ' every D^2 to D^6 term goes through a Power block.
    Block.CreateLink(InputPorts("Damper Position"), termFive.InputPorts("Input1"))
    Block.CreateLink(InputPorts("Damper Position"), termSixA.InputPorts("Input1"))
    Block.CreateLink(InputPorts("Damper Position"), termSevenA.InputPorts("Input1"))
    Block.CreateLink(InputPorts("Damper Position"), termEightA.InputPorts("Input1"))
    ' The Power blocks for D are linked in the order 2, 6, 5, 3, 4. Each takes the same input, so
    ' the order of these links does not change any result.
    Block.CreateLink(InputPorts("Damper Position"), dpSquared.InputPorts("Input"))
    Block.CreateLink(InputPorts("Damper Position"), dpSixth.InputPorts("Input"))
    Block.CreateLink(InputPorts("Damper Position"), dpFifth.InputPorts("Input"))
    Block.CreateLink(InputPorts("Damper Position"), dpCubed.InputPorts("Input"))
    Block.CreateLink(InputPorts("Damper Position"), dpFourth.InputPorts("Input"))
  End Sub

End Class
