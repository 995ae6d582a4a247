' Builds a fixed block diagram that turns a velocity pressure and a damper position into an
' airflow value through a two-variable polynomial. Velocity pressure is divided by 248.84 and
' square-rooted to give s, s is raised to the 2nd and 3rd powers, and the damper position d is
' raised to powers 2 through 6. Twenty-eight coefficient constants scale the products d^j·s^k for
' j from 0 to 6 and k from 0 to 3, and seven Add blocks chained through their Input1 ports
' accumulate those terms. A LessThan and Multiplexer pair compares the sum against one more
' constant and chooses between the two, and Divide2 divides that choice by 2.11888 to drive the
' exported output. CreateBlocks builds all of this in one pass: create the blocks, place them,
' register them with Shapes, then wire them.
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class SACV12RDORSI
    Inherits CompositeBlock

    ''' <summary>
    ''' Each call constructs brand-new block instances, so every call produces a separate full set
    ''' of shapes and links. The body runs in four phases: declare every block, set values and
    ''' bounds, add each one to Shapes, then link ports by name such as "Output", "Input2",
    ''' "Exponent" or "Select". The links come last, after every block they connect has been created
    ''' and configured.
    ''' </summary>
    Public Sub CreateBlocks()

        ' The page is sized to hold the whole layout. The lowest shape, Constant38, ends at y =
        ' 1680 + 12 = 1692, just inside 1700. The rightmost, Divide2, ends at x = 984 + 96 = 1080,
        ' inside 1100.
        Me.PageSize = New Size(1100, 1700)

        ' Divide1 and SquareRoot1 turn the velocity pressure into the base value s that every
        ' s-dependent term shares. One Power block per needed exponent is created once and fanned
        ' out to every term that uses it, rather than recomputed per term.
        Dim Divide1 As New Blocks.Divide()
        ' Constant1 holds the divisor for the velocity pressure, 248.84, and is the one constant
        ' wired into Divide1.
        Dim Constant1 As New InternalConstantNumeric()
        ' SquareRoot1's output s is the only path by which the velocity pressure reaches the
        ' polynomial.
        Dim SquareRoot1 As New Blocks.SquareRoot()
        ' The numbered TextShape labels are never linked to any port. They only annotate the left
        ' column of coefficient constants on the drawn page, with the numbers 1 to 28.
        Dim Label1 As New TextShape()
        ' Constant2 is the one coefficient added without any multiplication: it enters Add1
        ' directly as the d^0·s^0 term.
        Dim Constant2 As New InternalConstantNumeric()
        Dim Label2 As New TextShape()
        ' Each Multiply block forms one product. Some terms need two chained multiplies, one
        ' applying a power of d and one a power of s, so a term such as c·d^2·s^3 takes two
        ' blocks.
        Dim Multiply1 As New Blocks.Multiply()
        Dim Constant3 As New InternalConstantNumeric()
        Dim Label3 As New TextShape()
        ' Add1 totals the four terms that have no damper factor. Add2 to Add7 each take the
        ' previous sum on Input1 plus four new terms on Input2 to Input5, so the running total
        ' grows by one damper-power group per stage.
        Dim Add1 As New Blocks.Add()
        Dim Constant4 As New InternalConstantNumeric()
        Dim Label4 As New TextShape()
        Dim Multiply2 As New Blocks.Multiply()
        Dim Constant5 As New InternalConstantNumeric()
        Dim Label5 As New TextShape()
        Dim Constant6 As New InternalConstantNumeric()
        Dim Multiply3 As New Blocks.Multiply()
        Dim Add2 As New Blocks.Add()
        Dim Label6 As New TextShape()
        Dim Constant7 As New InternalConstantNumeric()
        ' Power1 gives s^2 from the shared square root; its exponent comes from Constant9 on the
        ' Exponent port.
        Dim Power1 As New Blocks.Power()
        Dim Label7 As New TextShape()
        Dim Multiply4 As New Blocks.Multiply()
        Dim Constant8 As New InternalConstantNumeric()
        Dim Constant9 As New InternalConstantNumeric()
        Dim Label8 As New TextShape()
        Dim Multiply5 As New Blocks.Multiply()
        Dim Constant10 As New InternalConstantNumeric()
        Dim Constant11 As New InternalConstantNumeric()
        Dim Label9 As New TextShape()
        Dim Multiply6 As New Blocks.Multiply()
        Dim Constant12 As New InternalConstantNumeric()
        ' Power2 gives s^3, with Constant11 as its exponent.
        Dim Power2 As New Blocks.Power()
        Dim Label10 As New TextShape()
        Dim Multiply7 As New Blocks.Multiply()
        Dim Constant13 As New InternalConstantNumeric()
        Dim Multiply8 As New Blocks.Multiply()
        Dim Label11 As New TextShape()
        Dim Constant14 As New InternalConstantNumeric()
        Dim Multiply9 As New Blocks.Multiply()
        Dim Label12 As New TextShape()
        Dim Multiply10 As New Blocks.Multiply()
        Dim Constant15 As New InternalConstantNumeric()
        Dim Label13 As New TextShape()
        Dim Constant16 As New InternalConstantNumeric()
        Dim Label14 As New TextShape()
        Dim Multiply11 As New Blocks.Multiply()
        Dim Add3 As New Blocks.Add()
        Dim Constant17 As New InternalConstantNumeric()
        Dim Label15 As New TextShape()
        Dim Multiply12 As New Blocks.Multiply()
        Dim Constant18 As New InternalConstantNumeric()
        Dim Label16 As New TextShape()
        Dim Multiply13 As New Blocks.Multiply()
        Dim Constant19 As New InternalConstantNumeric()
        Dim Multiply14 As New Blocks.Multiply()
        Dim Label17 As New TextShape()
        ' Power3 to Power7 raise the damper position to 2, 3, 4, 5 and 6 in that order, using
        ' Constant21, Constant25, Constant28, Constant32 and Constant34 as exponents. The first
        ' power of d comes straight from the input port, with no Power block.
        Dim Power3 As New Blocks.Power()
        Dim Constant20 As New InternalConstantNumeric()
        Dim Multiply15 As New Blocks.Multiply()
        Dim Label18 As New TextShape()
        Dim Constant21 As New InternalConstantNumeric()
        Dim Multiply16 As New Blocks.Multiply()
        Dim Constant22 As New InternalConstantNumeric()
        Dim Label19 As New TextShape()
        Dim Multiply17 As New Blocks.Multiply()
        Dim Constant23 As New InternalConstantNumeric()
        Dim Label20 As New TextShape()
        Dim Power4 As New Blocks.Power()
        Dim Constant24 As New InternalConstantNumeric()
        Dim Label21 As New TextShape()
        Dim Multiply18 As New Blocks.Multiply()
        Dim Constant25 As New InternalConstantNumeric()
        Dim Constant26 As New InternalConstantNumeric()
        Dim Multiply19 As New Blocks.Multiply()
        Dim Add4 As New Blocks.Add()
        Dim Label22 As New TextShape()
        Dim Power5 As New Blocks.Power()
        Dim Constant27 As New InternalConstantNumeric()
        Dim Multiply20 As New Blocks.Multiply()
        Dim Label23 As New TextShape()
        Dim Constant28 As New InternalConstantNumeric()
        Dim Multiply21 As New Blocks.Multiply()
        Dim Constant29 As New InternalConstantNumeric()
        Dim Label24 As New TextShape()
        Dim Multiply22 As New Blocks.Multiply()
        Dim Constant30 As New InternalConstantNumeric()
        Dim Power6 As New Blocks.Power()
        Dim Label25 As New TextShape()
        Dim Multiply23 As New Blocks.Multiply()
        Dim Constant31 As New InternalConstantNumeric()
        Dim Constant32 As New InternalConstantNumeric()
        Dim Label26 As New TextShape()
        Dim Multiply24 As New Blocks.Multiply()
        Dim Power7 As New Blocks.Power()
        Dim Constant33 As New InternalConstantNumeric()
        Dim Label27 As New TextShape()
        Dim Constant34 As New InternalConstantNumeric()
        Dim Constant35 As New InternalConstantNumeric()
        Dim Multiply25 As New Blocks.Multiply()
        Dim Label28 As New TextShape()
        Dim Multiply26 As New Blocks.Multiply()
        Dim Constant36 As New InternalConstantNumeric()
        Dim Add5 As New Blocks.Add()
        Dim Multiply27 As New Blocks.Multiply()
        Dim Multiply28 As New Blocks.Multiply()
        Dim Multiply29 As New Blocks.Multiply()
        Dim Multiply30 As New Blocks.Multiply()
        Dim Multiply31 As New Blocks.Multiply()
        Dim Multiply32 As New Blocks.Multiply()
        Dim Add6 As New Blocks.Add()
        Dim Multiply33 As New Blocks.Multiply()
        Dim Multiply34 As New Blocks.Multiply()
        Dim Multiply35 As New Blocks.Multiply()
        Dim Multiply36 As New Blocks.Multiply()
        Dim Multiply37 As New Blocks.Multiply()
        Dim Multiply38 As New Blocks.Multiply()
        Dim Multiply39 As New Blocks.Multiply()
        Dim Add7 As New Blocks.Add()
        Dim Multiply40 As New Blocks.Multiply()
        Dim Multiply41 As New Blocks.Multiply()
        Dim Multiply42 As New Blocks.Multiply()
        Dim Divide2 As New Blocks.Divide()
        Dim Multiply43 As New Blocks.Multiply()
        Dim Multiply44 As New Blocks.Multiply()
        Dim Constant37 As New InternalConstantNumeric()
        Dim Multiply45 As New Blocks.Multiply()
        ' Multiplexer1, LessThan1 and Constant38 form the last step before scaling. The full sum
        ' is compared against Constant38, and the comparison drives the multiplexer's Select port.
        ' The multiplexer's two data inputs are that same sum and that same constant.
        Dim Multiplexer1 As New Blocks.Multiplexer()
        Dim LessThan1 As New Blocks.LessThan()
        ' Constant38 is given no SingleValue anywhere in this method, so it holds whatever value
        ' the block carries when constructed.
        Dim Constant38 As New InternalConstantNumeric()

        ' The three exported ports are named here and then looked up by the exact same strings
        ' through Me.InputPorts and Me.OutputPorts in the link phase, so renaming one means
        ' changing both places. All three are created with the same port type value.
        Me.CreateExportedInput("Velocity Pressure", CType(1, Blocks.PortType), New Point(60, 12))
        ' Damper position is the d of the polynomial. It feeds four multiplies directly for the
        ' first-power terms and five Power blocks for the higher powers.
        Me.CreateExportedInput("Damper Position", CType(1, Blocks.PortType), New Point(60, 36))
        ' The output port is placed at (996, 1380), beside Divide2 at the lower right, which is
        ' the one block linked to it.
        Me.CreateExportedOutput("Airflow Calculation", CType(1, Blocks.PortType), New Point(996, 1380))

        ' Bounds set where each shape is drawn and how large it is.
        Divide1.Bounds = New Rectangle(444, 36, 96, 60)
        ' Dividing by 248.84 before the square root sets the scale of s. A velocity pressure of
        ' 248.84 gives a ratio of 1 and s = 1; four times that, 995.36, gives a ratio of 4 and s =
        ' 2.
        Constant1.SingleValue = 248.84F
        Constant1.Bounds = New Rectangle(324, 72, 96, 12)
        ' A velocity pressure of zero gives s = 0. That zeroes every s, s^2 and s^3 term and
        ' leaves only the seven coefficients multiplied by d^0 to d^6: Constant2, Constant6,
        ' Constant12, Constant16, Constant20, Constant26 and Constant31.
        SquareRoot1.Bounds = New Rectangle(576, 84, 96, 48)
        ' Every numbered label repeats this same formatting: square corners, centred 16-point
        ' Arial text and a visible border, in a 48 by 26 box at x = 12.
        Label1.CornerStyle = CornerStyle.Square
        Label1.Text = "1"
        Label1.Alignment = HorizontalAlignment.Center
        Label1.BorderVisible = True
        Label1.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label1.Bounds = New Rectangle(12, 120, 48, 26)
        ' Together with Constant3 to Constant5, Constant2 forms the d^0 group: Add1 = Constant2 +
        ' Constant3·s + Constant4·s^2 + Constant5·s^3.
        Constant2.SingleValue = -33.05918F
        Constant2.Bounds = New Rectangle(12, 144, 96, 12)
        Label2.CornerStyle = CornerStyle.Square
        Label2.Text = "2"
        Label2.Alignment = HorizontalAlignment.Center
        Label2.BorderVisible = True
        Label2.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label2.Bounds = New Rectangle(12, 156, 48, 26)
        Multiply1.Bounds = New Rectangle(444, 168, 96, 60)
        ' With s = 2, the d^0 group gives −33.05918 + 427.0807·2 − 1092.899·4 + 661.7222·8 ≈
        ' 1743.28382. That is also the whole sum when the damper position is 0, because every
        ' other term is then multiplied by zero or a power of zero.
        Constant3.SingleValue = 427.0807F
        Constant3.Bounds = New Rectangle(12, 180, 96, 12)
        Label3.CornerStyle = CornerStyle.Square
        Label3.Text = "3"
        Label3.Alignment = HorizontalAlignment.Center
        Label3.BorderVisible = True
        Label3.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label3.Bounds = New Rectangle(12, 192, 48, 26)
        Add1.Bounds = New Rectangle(648, 204, 96, 84)
        ' Constant4 reaches Multiply2, where it is multiplied by s^2 from Power1.
        Constant4.SingleValue = -1092.899F
        Constant4.Bounds = New Rectangle(12, 216, 96, 12)
        Label4.CornerStyle = CornerStyle.Square
        Label4.Text = "4"
        Label4.Alignment = HorizontalAlignment.Center
        Label4.BorderVisible = True
        Label4.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label4.Bounds = New Rectangle(12, 228, 48, 26)
        Multiply2.Bounds = New Rectangle(444, 228, 96, 60)
        ' Constant5 reaches Multiply3, where it is multiplied by s^3 from Power2.
        Constant5.SingleValue = 661.7222F
        Constant5.Bounds = New Rectangle(12, 252, 96, 12)
        Label5.CornerStyle = CornerStyle.Square
        Label5.Text = "5"
        Label5.Alignment = HorizontalAlignment.Center
        Label5.BorderVisible = True
        Label5.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label5.Bounds = New Rectangle(12, 264, 48, 26)
        ' Constant6 is the d·s^0 coefficient. It multiplies the damper position directly in
        ' Multiply4 (28.95549·d), with no s factor.
        Constant6.SingleValue = 28.95549F
        Constant6.Bounds = New Rectangle(12, 288, 96, 12)
        Multiply3.Bounds = New Rectangle(444, 288, 96, 60)
        Add2.Bounds = New Rectangle(780, 288, 96, 96)
        Label6.CornerStyle = CornerStyle.Square
        Label6.Text = "6"
        Label6.Alignment = HorizontalAlignment.Center
        Label6.BorderVisible = True
        Label6.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label6.Bounds = New Rectangle(12, 300, 48, 26)
        ' Constant7 scales Multiply6's d·s product in Multiply5, giving −255.854·d·s.
        Constant7.SingleValue = -255.854F
        Constant7.Bounds = New Rectangle(12, 324, 96, 12)
        Power1.Bounds = New Rectangle(252, 324, 108, 60)
        Label7.CornerStyle = CornerStyle.Square
        Label7.Text = "7"
        Label7.Alignment = HorizontalAlignment.Center
        Label7.BorderVisible = True
        Label7.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label7.Bounds = New Rectangle(12, 336, 48, 26)
        Multiply4.Bounds = New Rectangle(444, 348, 96, 60)
        ' Constant8 scales Multiply8's d·s^2 product in Multiply7.
        Constant8.SingleValue = 572.6233F
        Constant8.Bounds = New Rectangle(12, 360, 96, 12)
        ' Constant9 is the exponent that turns s into s^2 in Power1.
        Constant9.SingleValue = 2.0F
        Constant9.Bounds = New Rectangle(132, 360, 96, 12)
        Label8.CornerStyle = CornerStyle.Square
        Label8.Text = "8"
        Label8.Alignment = HorizontalAlignment.Center
        Label8.BorderVisible = True
        Label8.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label8.Bounds = New Rectangle(12, 372, 48, 26)
        Multiply5.Bounds = New Rectangle(600, 384, 96, 60)
        ' Constant10 scales Multiply10's d·s^3 product in Multiply9, the last of the four d^1
        ' terms summed by Add2.
        Constant10.SingleValue = -324.0561F
        Constant10.Bounds = New Rectangle(12, 396, 96, 12)
        ' Constant11 is the exponent that turns s into s^3 in Power2.
        Constant11.SingleValue = 3.0F
        Constant11.Bounds = New Rectangle(132, 396, 96, 12)
        Label9.CornerStyle = CornerStyle.Square
        Label9.Text = "9"
        Label9.Alignment = HorizontalAlignment.Center
        Label9.BorderVisible = True
        Label9.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label9.Bounds = New Rectangle(12, 408, 48, 26)
        Multiply6.Bounds = New Rectangle(444, 408, 96, 60)
        ' Constant12 opens the d^2 group and multiplies Power3's d^2 directly in Multiply11.
        ' Constant13, Constant14 and Constant15 are first multiplied by d^2, then by s, s^2 or
        ' s^3. This is the reverse of the d^1 group's order, and it gives the same product.
        Constant12.SingleValue = -3.709069F
        Constant12.Bounds = New Rectangle(12, 432, 96, 12)
        Power2.Bounds = New Rectangle(240, 432, 108, 60)
        Label10.CornerStyle = CornerStyle.Square
        Label10.Text = "10"
        Label10.Alignment = HorizontalAlignment.Center
        Label10.BorderVisible = True
        Label10.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label10.Bounds = New Rectangle(12, 444, 48, 26)
        Multiply7.Bounds = New Rectangle(600, 444, 96, 60)
        Constant13.SingleValue = 30.10268F
        Constant13.Bounds = New Rectangle(12, 468, 96, 12)
        Multiply8.Bounds = New Rectangle(444, 468, 96, 60)
        Label11.CornerStyle = CornerStyle.Square
        Label11.Text = "11"
        Label11.Alignment = HorizontalAlignment.Center
        Label11.BorderVisible = True
        Label11.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label11.Bounds = New Rectangle(12, 480, 48, 26)
        Constant14.SingleValue = -63.41072F
        Constant14.Bounds = New Rectangle(12, 504, 96, 12)
        Multiply9.Bounds = New Rectangle(600, 504, 96, 60)
        Label12.CornerStyle = CornerStyle.Square
        Label12.Text = "12"
        Label12.Alignment = HorizontalAlignment.Center
        Label12.BorderVisible = True
        Label12.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label12.Bounds = New Rectangle(12, 516, 48, 26)
        Multiply10.Bounds = New Rectangle(444, 528, 96, 60)
        Constant15.SingleValue = 34.86601F
        Constant15.Bounds = New Rectangle(12, 540, 96, 12)
        Label13.CornerStyle = CornerStyle.Square
        Label13.Text = "13"
        Label13.Alignment = HorizontalAlignment.Center
        Label13.BorderVisible = True
        Label13.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label13.Bounds = New Rectangle(12, 552, 48, 26)
        ' Constant16 opens the d^3 group through Multiply18. Constant17, Constant18 and Constant19
        ' are multiplied by d^3 in Multiply20, Multiply22 and Multiply24, then by s, s^2 and s^3
        ' in Multiply19, Multiply21 and Multiply23, all summed in Add4.
        Constant16.SingleValue = 0.1740067F
        Constant16.Bounds = New Rectangle(12, 576, 96, 12)
        Label14.CornerStyle = CornerStyle.Square
        Label14.Text = "14"
        Label14.Alignment = HorizontalAlignment.Center
        Label14.BorderVisible = True
        Label14.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label14.Bounds = New Rectangle(12, 588, 48, 26)
        Multiply11.Bounds = New Rectangle(444, 600, 96, 60)
        Add3.Bounds = New Rectangle(756, 600, 96, 96)
        Constant17.SingleValue = -1.334716F
        Constant17.Bounds = New Rectangle(12, 612, 96, 12)
        Label15.CornerStyle = CornerStyle.Square
        Label15.Text = "15"
        Label15.Alignment = HorizontalAlignment.Center
        Label15.BorderVisible = True
        Label15.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label15.Bounds = New Rectangle(12, 624, 48, 26)
        Multiply12.Bounds = New Rectangle(600, 624, 96, 60)
        Constant18.SingleValue = 2.733446F
        Constant18.Bounds = New Rectangle(12, 648, 96, 12)
        Label16.CornerStyle = CornerStyle.Square
        Label16.Text = "16"
        Label16.Alignment = HorizontalAlignment.Center
        Label16.BorderVisible = True
        Label16.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label16.Bounds = New Rectangle(12, 660, 48, 26)
        Multiply13.Bounds = New Rectangle(444, 660, 96, 60)
        Constant19.SingleValue = -1.472098F
        Constant19.Bounds = New Rectangle(12, 684, 96, 12)
        Multiply14.Bounds = New Rectangle(600, 684, 96, 60)
        Label17.CornerStyle = CornerStyle.Square
        Label17.Text = "17"
        Label17.Alignment = HorizontalAlignment.Center
        Label17.BorderVisible = True
        Label17.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label17.Bounds = New Rectangle(12, 696, 48, 26)
        Power3.Bounds = New Rectangle(252, 696, 108, 60)
        ' Constant20 opens the d^4 group through Multiply25. Constant22, Constant23 and Constant24
        ' go through Multiply27, Multiply29 and Multiply33 with d^4, then through Multiply26,
        ' Multiply28 and Multiply32 with s, s^2 and s^3, all summed in Add5.
        Constant20.SingleValue = -0.003671069F
        Constant20.Bounds = New Rectangle(12, 720, 96, 12)
        Multiply15.Bounds = New Rectangle(444, 720, 96, 60)
        Label18.CornerStyle = CornerStyle.Square
        Label18.Text = "18"
        Label18.Alignment = HorizontalAlignment.Center
        Label18.BorderVisible = True
        Label18.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label18.Bounds = New Rectangle(12, 732, 48, 26)
        ' Constant21 is the exponent 2 for Power3, giving d^2.
        Constant21.SingleValue = 2.0F
        Constant21.Bounds = New Rectangle(132, 732, 96, 12)
        Multiply16.Bounds = New Rectangle(600, 744, 96, 60)
        Constant22.SingleValue = 0.02728185F
        Constant22.Bounds = New Rectangle(12, 756, 96, 12)
        Label19.CornerStyle = CornerStyle.Square
        Label19.Text = "19"
        Label19.Alignment = HorizontalAlignment.Center
        Label19.BorderVisible = True
        Label19.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label19.Bounds = New Rectangle(12, 768, 48, 26)
        Multiply17.Bounds = New Rectangle(444, 780, 96, 60)
        Constant23.SingleValue = -0.05427514F
        Constant23.Bounds = New Rectangle(12, 792, 96, 12)
        Label20.CornerStyle = CornerStyle.Square
        Label20.Text = "20"
        Label20.Alignment = HorizontalAlignment.Center
        Label20.BorderVisible = True
        Label20.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label20.Bounds = New Rectangle(12, 804, 48, 26)
        Power4.Bounds = New Rectangle(264, 816, 108, 60)
        Constant24.SingleValue = 0.02872472F
        Constant24.Bounds = New Rectangle(12, 828, 96, 12)
        Label21.CornerStyle = CornerStyle.Square
        Label21.Text = "21"
        Label21.Alignment = HorizontalAlignment.Center
        Label21.BorderVisible = True
        Label21.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label21.Bounds = New Rectangle(12, 840, 48, 26)
        Multiply18.Bounds = New Rectangle(444, 840, 96, 60)
        ' Constant25 is the exponent 3 for Power4, giving d^3.
        Constant25.SingleValue = 3.0F
        Constant25.Bounds = New Rectangle(144, 852, 96, 12)
        ' Constant26 opens the d^5 group through Multiply37. Constant27, Constant29 and Constant30
        ' go through Multiply41, Multiply43 and Multiply45 with d^5, then through Multiply39,
        ' Multiply42 and Multiply44 with s, s^2 and s^3. These four are summed in Add7, not Add6.
        Constant26.SingleValue = 3.529006E-05F
        Constant26.Bounds = New Rectangle(12, 864, 96, 12)
        Multiply19.Bounds = New Rectangle(600, 864, 96, 60)
        Add4.Bounds = New Rectangle(756, 864, 96, 96)
        Label22.CornerStyle = CornerStyle.Square
        Label22.Text = "22"
        Label22.Alignment = HorizontalAlignment.Center
        Label22.BorderVisible = True
        Label22.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label22.Bounds = New Rectangle(12, 876, 48, 26)
        Power5.Bounds = New Rectangle(264, 876, 108, 60)
        Constant27.SingleValue = -0.0002558063F
        Constant27.Bounds = New Rectangle(12, 900, 96, 12)
        Multiply20.Bounds = New Rectangle(444, 900, 96, 60)
        Label23.CornerStyle = CornerStyle.Square
        Label23.Text = "23"
        Label23.Alignment = HorizontalAlignment.Center
        Label23.BorderVisible = True
        Label23.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label23.Bounds = New Rectangle(12, 912, 48, 26)
        ' Constant28 is the exponent 4 for Power5, giving d^4.
        Constant28.SingleValue = 4.0F
        Constant28.Bounds = New Rectangle(156, 912, 96, 12)
        Multiply21.Bounds = New Rectangle(600, 924, 96, 60)
        Constant29.SingleValue = 0.0004973964F
        Constant29.Bounds = New Rectangle(12, 936, 96, 12)
        Label24.CornerStyle = CornerStyle.Square
        Label24.Text = "24"
        Label24.Alignment = HorizontalAlignment.Center
        Label24.BorderVisible = True
        Label24.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label24.Bounds = New Rectangle(12, 948, 48, 26)
        Multiply22.Bounds = New Rectangle(444, 960, 96, 60)
        Constant30.SingleValue = -0.0002592624F
        Constant30.Bounds = New Rectangle(12, 972, 96, 12)
        Power6.Bounds = New Rectangle(276, 972, 108, 60)
        Label25.CornerStyle = CornerStyle.Square
        Label25.Text = "25"
        Label25.Alignment = HorizontalAlignment.Center
        Label25.BorderVisible = True
        Label25.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label25.Bounds = New Rectangle(12, 984, 48, 26)
        Multiply23.Bounds = New Rectangle(600, 984, 96, 60)
        ' Constant31 opens the d^6 group through Multiply30. Constant33, Constant35 and Constant36
        ' go through Multiply34, Multiply36 and Multiply40 with d^6, then through Multiply31,
        ' Multiply35 and Multiply38 with s, s^2 and s^3. These four are summed in Add6, so the
        ' chain adds the d^6 group before the d^5 group.
        Constant31.SingleValue = -1.254744E-07F
        Constant31.Bounds = New Rectangle(12, 1008, 96, 12)
        ' Constant32 is the exponent 5 for Power6, giving d^5.
        Constant32.SingleValue = 5.0F
        Constant32.Bounds = New Rectangle(156, 1008, 96, 12)
        Label26.CornerStyle = CornerStyle.Square
        Label26.Text = "26"
        Label26.Alignment = HorizontalAlignment.Center
        Label26.BorderVisible = True
        Label26.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label26.Bounds = New Rectangle(12, 1020, 48, 26)
        Multiply24.Bounds = New Rectangle(444, 1020, 96, 60)
        Power7.Bounds = New Rectangle(276, 1032, 108, 60)
        Constant33.SingleValue = 8.908613E-07F
        Constant33.Bounds = New Rectangle(12, 1044, 96, 12)
        Label27.CornerStyle = CornerStyle.Square
        Label27.Text = "27"
        Label27.Alignment = HorizontalAlignment.Center
        Label27.BorderVisible = True
        Label27.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label27.Bounds = New Rectangle(12, 1056, 48, 26)
        ' Constant34 is the exponent 6 for Power7, giving d^6.
        Constant34.SingleValue = 6.0F
        Constant34.Bounds = New Rectangle(156, 1068, 96, 12)
        Constant35.SingleValue = -1.700264E-06F
        Constant35.Bounds = New Rectangle(12, 1080, 96, 12)
        Multiply25.Bounds = New Rectangle(444, 1080, 96, 60)
        Label28.CornerStyle = CornerStyle.Square
        Label28.Text = "28"
        Label28.Alignment = HorizontalAlignment.Center
        Label28.BorderVisible = True
        Label28.Font = New Font("Arial", 16.0F, FontStyle.Regular)
        Label28.Bounds = New Rectangle(12, 1092, 48, 26)
        Multiply26.Bounds = New Rectangle(600, 1104, 96, 60)
        Constant36.SingleValue = 8.742946E-07F
        Constant36.Bounds = New Rectangle(12, 1116, 96, 12)
        Add5.Bounds = New Rectangle(780, 1128, 96, 96)
        Multiply27.Bounds = New Rectangle(444, 1140, 96, 60)
        Multiply28.Bounds = New Rectangle(600, 1164, 96, 60)
        Multiply29.Bounds = New Rectangle(444, 1200, 96, 60)
        ' The products at x = 36 and x = 192 in the lower-left area are the d^6 terms that feed
        ' Add6.
        Multiply30.Bounds = New Rectangle(36, 1212, 96, 60)
        Multiply31.Bounds = New Rectangle(192, 1224, 96, 60)
        Multiply32.Bounds = New Rectangle(600, 1224, 96, 60)
        Add6.Bounds = New Rectangle(780, 1236, 96, 96)
        Multiply33.Bounds = New Rectangle(444, 1260, 96, 60)
        Multiply34.Bounds = New Rectangle(36, 1272, 96, 60)
        Multiply35.Bounds = New Rectangle(192, 1284, 96, 60)
        Multiply36.Bounds = New Rectangle(36, 1332, 96, 60)
        Multiply37.Bounds = New Rectangle(444, 1332, 96, 60)
        Multiply38.Bounds = New Rectangle(192, 1344, 96, 60)
        Multiply39.Bounds = New Rectangle(600, 1344, 96, 60)
        Add7.Bounds = New Rectangle(780, 1344, 96, 96)
        Multiply40.Bounds = New Rectangle(36, 1392, 96, 60)
        Multiply41.Bounds = New Rectangle(444, 1392, 96, 60)
        Multiply42.Bounds = New Rectangle(600, 1404, 96, 60)
        ' Divide2 sits at the far right next to the exported output it drives.
        Divide2.Bounds = New Rectangle(984, 1440, 96, 60)
        Multiply43.Bounds = New Rectangle(444, 1452, 96, 60)
        Multiply44.Bounds = New Rectangle(600, 1464, 96, 60)
        ' Constant37 is the final divisor. Continuing the s = 2, d = 0 trace, the result is
        ' 1743.28382 / 2.11888 ≈ 822.74 when the multiplexer passes the polynomial sum through.
        Constant37.SingleValue = 2.11888F
        Constant37.Bounds = New Rectangle(864, 1476, 96, 12)
        Multiply45.Bounds = New Rectangle(444, 1512, 96, 60)
        Multiplexer1.Bounds = New Rectangle(960, 1524, 96, 72)
        LessThan1.Bounds = New Rectangle(816, 1596, 120, 60)
        ' Constant38 is both the comparison threshold and the alternate value offered to the
        ' multiplexer.
        Constant38.Bounds = New Rectangle(636, 1680, 96, 12)

        ' Each declared shape appears here once, the numbered labels included, in the same order
        ' as the declarations.
        Shapes.Add(Divide1)
        Shapes.Add(Constant1)
        Shapes.Add(SquareRoot1)
        Shapes.Add(Label1)
        Shapes.Add(Constant2)
        Shapes.Add(Label2)
        Shapes.Add(Multiply1)
        Shapes.Add(Constant3)
        Shapes.Add(Label3)
        Shapes.Add(Add1)
        Shapes.Add(Constant4)
        Shapes.Add(Label4)
        Shapes.Add(Multiply2)
        Shapes.Add(Constant5)
        Shapes.Add(Label5)
        Shapes.Add(Constant6)
        Shapes.Add(Multiply3)
        Shapes.Add(Add2)
        Shapes.Add(Label6)
        Shapes.Add(Constant7)
        Shapes.Add(Power1)
        Shapes.Add(Label7)
        Shapes.Add(Multiply4)
        Shapes.Add(Constant8)
        Shapes.Add(Constant9)
        Shapes.Add(Label8)
        Shapes.Add(Multiply5)
        Shapes.Add(Constant10)
        Shapes.Add(Constant11)
        Shapes.Add(Label9)
        Shapes.Add(Multiply6)
        Shapes.Add(Constant12)
        Shapes.Add(Power2)
        Shapes.Add(Label10)
        Shapes.Add(Multiply7)
        Shapes.Add(Constant13)
        Shapes.Add(Multiply8)
        Shapes.Add(Label11)
        Shapes.Add(Constant14)
        Shapes.Add(Multiply9)
        Shapes.Add(Label12)
        Shapes.Add(Multiply10)
        Shapes.Add(Constant15)
        Shapes.Add(Label13)
        Shapes.Add(Constant16)
        Shapes.Add(Label14)
        Shapes.Add(Multiply11)
        Shapes.Add(Add3)
        Shapes.Add(Constant17)
        Shapes.Add(Label15)
        Shapes.Add(Multiply12)
        Shapes.Add(Constant18)
        Shapes.Add(Label16)
        Shapes.Add(Multiply13)
        Shapes.Add(Constant19)
        Shapes.Add(Multiply14)
        Shapes.Add(Label17)
        Shapes.Add(Power3)
        Shapes.Add(Constant20)
        Shapes.Add(Multiply15)
        Shapes.Add(Label18)
        Shapes.Add(Constant21)
        Shapes.Add(Multiply16)
        Shapes.Add(Constant22)
        Shapes.Add(Label19)
        Shapes.Add(Multiply17)
        Shapes.Add(Constant23)
        Shapes.Add(Label20)
        Shapes.Add(Power4)
        Shapes.Add(Constant24)
        Shapes.Add(Label21)
        Shapes.Add(Multiply18)
        Shapes.Add(Constant25)
        Shapes.Add(Constant26)
        Shapes.Add(Multiply19)
        Shapes.Add(Add4)
        Shapes.Add(Label22)
        Shapes.Add(Power5)
        Shapes.Add(Constant27)
        Shapes.Add(Multiply20)
        Shapes.Add(Label23)
        Shapes.Add(Constant28)
        Shapes.Add(Multiply21)
        Shapes.Add(Constant29)
        Shapes.Add(Label24)
        Shapes.Add(Multiply22)
        Shapes.Add(Constant30)
        Shapes.Add(Power6)
        Shapes.Add(Label25)
        Shapes.Add(Multiply23)
        Shapes.Add(Constant31)
        Shapes.Add(Constant32)
        Shapes.Add(Label26)
        Shapes.Add(Multiply24)
        Shapes.Add(Power7)
        Shapes.Add(Constant33)
        Shapes.Add(Label27)
        Shapes.Add(Constant34)
        Shapes.Add(Constant35)
        Shapes.Add(Multiply25)
        Shapes.Add(Label28)
        Shapes.Add(Multiply26)
        Shapes.Add(Constant36)
        Shapes.Add(Add5)
        Shapes.Add(Multiply27)
        Shapes.Add(Multiply28)
        Shapes.Add(Multiply29)
        Shapes.Add(Multiply30)
        Shapes.Add(Multiply31)
        Shapes.Add(Multiply32)
        Shapes.Add(Add6)
        Shapes.Add(Multiply33)
        Shapes.Add(Multiply34)
        Shapes.Add(Multiply35)
        Shapes.Add(Multiply36)
        Shapes.Add(Multiply37)
        Shapes.Add(Multiply38)
        Shapes.Add(Multiply39)
        Shapes.Add(Add7)
        Shapes.Add(Multiply40)
        Shapes.Add(Multiply41)
        Shapes.Add(Multiply42)
        Shapes.Add(Divide2)
        Shapes.Add(Multiply43)
        Shapes.Add(Multiply44)
        Shapes.Add(Constant37)
        Shapes.Add(Multiply45)
        Shapes.Add(Multiplexer1)
        Shapes.Add(LessThan1)
        Shapes.Add(Constant38)

        ' Links run from an output port to an input port by name. One output may feed many inputs,
        ' which is how a single SquareRoot1 or Power value is shared by every term that needs it.
        Blocks.Block.CreateLink(Divide1.OutputPorts("Output"), SquareRoot1.InputPorts("Input"))
        Blocks.Block.CreateLink(Constant1.OutputPorts("Output"), Divide1.InputPorts("Input2"))
        ' s goes to nine consumers: Multiply1 for the s term, Power1 and Power2 for s^2 and s^3,
        ' Multiply6 for d·s, and the s-multiplies of the d^2 to d^6 groups.
        Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply1.InputPorts("Input2"))
        Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Power1.InputPorts("Input"))
        Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Power2.InputPorts("Input"))
        Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply6.InputPorts("Input2"))
        Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply12.InputPorts("Input2"))
        Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply19.InputPorts("Input2"))
        Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply26.InputPorts("Input2"))
        Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply39.InputPorts("Input2"))
        Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply31.InputPorts("Input2"))
        ' Add1 receives Constant2, Multiply1, Multiply2 and Multiply3 on Input1 to Input4, which
        ' covers the four d^0 terms.
        Blocks.Block.CreateLink(Constant2.OutputPorts("Output"), Add1.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply1.OutputPorts("Output"), Add1.InputPorts("Input2"))
        Blocks.Block.CreateLink(Constant3.OutputPorts("Output"), Multiply1.InputPorts("Input1"))
        ' Add1's total enters Add2 on Input1. The same Input1 hand-off repeats from Add2 to Add3
        ' and on to Add7, making one accumulation chain that ends at Add7.
        Blocks.Block.CreateLink(Add1.OutputPorts("Output"), Add2.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant4.OutputPorts("Output"), Multiply2.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply2.OutputPorts("Output"), Add1.InputPorts("Input3"))
        Blocks.Block.CreateLink(Constant5.OutputPorts("Output"), Multiply3.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant6.OutputPorts("Output"), Multiply4.InputPorts("Input2"))
        Blocks.Block.CreateLink(Multiply3.OutputPorts("Output"), Add1.InputPorts("Input4"))
        Blocks.Block.CreateLink(Add2.OutputPorts("Output"), Add3.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant7.OutputPorts("Output"), Multiply5.InputPorts("Input2"))
        ' Power1's s^2 feeds seven multiplies, one in each damper-power group from d^0 to d^6.
        Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply2.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply8.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply14.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply21.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply28.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply42.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply35.InputPorts("Input2"))
        ' Add2 receives the four d^1 terms on Input2 to Input5: Multiply4, Multiply5, Multiply7
        ' and Multiply9.
        Blocks.Block.CreateLink(Multiply4.OutputPorts("Output"), Add2.InputPorts("Input2"))
        Blocks.Block.CreateLink(Constant8.OutputPorts("Output"), Multiply7.InputPorts("Input2"))
        Blocks.Block.CreateLink(Constant9.OutputPorts("Output"), Power1.InputPorts("Exponent"))
        Blocks.Block.CreateLink(Multiply5.OutputPorts("Output"), Add2.InputPorts("Input3"))
        Blocks.Block.CreateLink(Constant10.OutputPorts("Output"), Multiply9.InputPorts("Input2"))
        Blocks.Block.CreateLink(Constant11.OutputPorts("Output"), Power2.InputPorts("Exponent"))
        Blocks.Block.CreateLink(Multiply6.OutputPorts("Output"), Multiply5.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant12.OutputPorts("Output"), Multiply11.InputPorts("Input1"))
        ' Power2's s^3 feeds seven multiplies, again one per damper-power group.
        Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply3.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply10.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply16.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply23.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply32.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply44.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply38.InputPorts("Input2"))
        Blocks.Block.CreateLink(Multiply7.OutputPorts("Output"), Add2.InputPorts("Input4"))
        Blocks.Block.CreateLink(Constant13.OutputPorts("Output"), Multiply13.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply8.OutputPorts("Output"), Multiply7.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant14.OutputPorts("Output"), Multiply15.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply9.OutputPorts("Output"), Add2.InputPorts("Input5"))
        Blocks.Block.CreateLink(Multiply10.OutputPorts("Output"), Multiply9.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant15.OutputPorts("Output"), Multiply17.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant16.OutputPorts("Output"), Multiply18.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply11.OutputPorts("Output"), Add3.InputPorts("Input2"))
        ' Add3 has collected the d^2 terms and hands its sum to Add4.
        Blocks.Block.CreateLink(Add3.OutputPorts("Output"), Add4.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant17.OutputPorts("Output"), Multiply20.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply12.OutputPorts("Output"), Add3.InputPorts("Input3"))
        Blocks.Block.CreateLink(Constant18.OutputPorts("Output"), Multiply22.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply13.OutputPorts("Output"), Multiply12.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant19.OutputPorts("Output"), Multiply24.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply14.OutputPorts("Output"), Add3.InputPorts("Input4"))
        ' Power3's d^2 feeds exactly the four multiplies that carry the d^2 coefficients:
        ' Multiply11, Multiply13, Multiply15 and Multiply17.
        Blocks.Block.CreateLink(Power3.OutputPorts("Output"), Multiply11.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power3.OutputPorts("Output"), Multiply13.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power3.OutputPorts("Output"), Multiply15.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power3.OutputPorts("Output"), Multiply17.InputPorts("Input2"))
        Blocks.Block.CreateLink(Constant20.OutputPorts("Output"), Multiply25.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply15.OutputPorts("Output"), Multiply14.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant21.OutputPorts("Output"), Power3.InputPorts("Exponent"))
        Blocks.Block.CreateLink(Multiply16.OutputPorts("Output"), Add3.InputPorts("Input5"))
        Blocks.Block.CreateLink(Constant22.OutputPorts("Output"), Multiply27.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply17.OutputPorts("Output"), Multiply16.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant23.OutputPorts("Output"), Multiply29.InputPorts("Input1"))
        ' Power4's d^3 feeds the four d^3 coefficient multiplies: Multiply18, Multiply20,
        ' Multiply22 and Multiply24.
        Blocks.Block.CreateLink(Power4.OutputPorts("Output"), Multiply18.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power4.OutputPorts("Output"), Multiply20.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power4.OutputPorts("Output"), Multiply22.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power4.OutputPorts("Output"), Multiply24.InputPorts("Input2"))
        Blocks.Block.CreateLink(Constant24.OutputPorts("Output"), Multiply33.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply18.OutputPorts("Output"), Add4.InputPorts("Input2"))
        Blocks.Block.CreateLink(Constant25.OutputPorts("Output"), Power4.InputPorts("Exponent"))
        Blocks.Block.CreateLink(Constant26.OutputPorts("Output"), Multiply37.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply19.OutputPorts("Output"), Add4.InputPorts("Input3"))
        Blocks.Block.CreateLink(Add4.OutputPorts("Output"), Add5.InputPorts("Input1"))
        ' Power5's d^4 feeds Multiply25, Multiply27, Multiply29 and Multiply33.
        Blocks.Block.CreateLink(Power5.OutputPorts("Output"), Multiply25.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power5.OutputPorts("Output"), Multiply27.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power5.OutputPorts("Output"), Multiply29.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power5.OutputPorts("Output"), Multiply33.InputPorts("Input2"))
        Blocks.Block.CreateLink(Constant27.OutputPorts("Output"), Multiply41.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply20.OutputPorts("Output"), Multiply19.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant28.OutputPorts("Output"), Power5.InputPorts("Exponent"))
        Blocks.Block.CreateLink(Multiply21.OutputPorts("Output"), Add4.InputPorts("Input4"))
        Blocks.Block.CreateLink(Constant29.OutputPorts("Output"), Multiply43.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply22.OutputPorts("Output"), Multiply21.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant30.OutputPorts("Output"), Multiply45.InputPorts("Input1"))
        ' Power6's d^5 feeds Multiply37, Multiply41, Multiply43 and Multiply45, whose results end
        ' up in Add7.
        Blocks.Block.CreateLink(Power6.OutputPorts("Output"), Multiply37.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power6.OutputPorts("Output"), Multiply41.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power6.OutputPorts("Output"), Multiply43.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power6.OutputPorts("Output"), Multiply45.InputPorts("Input2"))
        Blocks.Block.CreateLink(Multiply23.OutputPorts("Output"), Add4.InputPorts("Input5"))
        Blocks.Block.CreateLink(Constant31.OutputPorts("Output"), Multiply30.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant32.OutputPorts("Output"), Power6.InputPorts("Exponent"))
        Blocks.Block.CreateLink(Multiply24.OutputPorts("Output"), Multiply23.InputPorts("Input1"))
        ' Power7's d^6 feeds Multiply30, Multiply36, Multiply40 and Multiply34, whose results end
        ' up in Add6.
        Blocks.Block.CreateLink(Power7.OutputPorts("Output"), Multiply30.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power7.OutputPorts("Output"), Multiply36.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power7.OutputPorts("Output"), Multiply40.InputPorts("Input2"))
        Blocks.Block.CreateLink(Power7.OutputPorts("Output"), Multiply34.InputPorts("Input2"))
        Blocks.Block.CreateLink(Constant33.OutputPorts("Output"), Multiply34.InputPorts("Input1"))
        Blocks.Block.CreateLink(Constant34.OutputPorts("Output"), Power7.InputPorts("Exponent"))
        Blocks.Block.CreateLink(Constant35.OutputPorts("Output"), Multiply36.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply25.OutputPorts("Output"), Add5.InputPorts("Input2"))
        Blocks.Block.CreateLink(Multiply26.OutputPorts("Output"), Add5.InputPorts("Input3"))
        Blocks.Block.CreateLink(Constant36.OutputPorts("Output"), Multiply40.InputPorts("Input1"))
        ' Add5's total, now including the d^4 group, becomes Add6's Input1.
        Blocks.Block.CreateLink(Add5.OutputPorts("Output"), Add6.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply27.OutputPorts("Output"), Multiply26.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply28.OutputPorts("Output"), Add5.InputPorts("Input4"))
        Blocks.Block.CreateLink(Multiply29.OutputPorts("Output"), Multiply28.InputPorts("Input1"))
        ' Add6's Input2 to Input5 carry the four d^6 terms: Multiply30, Multiply31, Multiply35 and
        ' Multiply38.
        Blocks.Block.CreateLink(Multiply30.OutputPorts("Output"), Add6.InputPorts("Input2"))
        Blocks.Block.CreateLink(Multiply31.OutputPorts("Output"), Add6.InputPorts("Input3"))
        Blocks.Block.CreateLink(Multiply32.OutputPorts("Output"), Add5.InputPorts("Input5"))
        Blocks.Block.CreateLink(Add6.OutputPorts("Output"), Add7.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply33.OutputPorts("Output"), Multiply32.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply34.OutputPorts("Output"), Multiply31.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply35.OutputPorts("Output"), Add6.InputPorts("Input4"))
        Blocks.Block.CreateLink(Multiply36.OutputPorts("Output"), Multiply35.InputPorts("Input1"))
        ' Add7's Input2 to Input5 carry the four d^5 terms: Multiply37, Multiply39, Multiply42 and
        ' Multiply44. Add7's output is the complete 28-term sum.
        Blocks.Block.CreateLink(Multiply37.OutputPorts("Output"), Add7.InputPorts("Input2"))
        Blocks.Block.CreateLink(Multiply38.OutputPorts("Output"), Add6.InputPorts("Input5"))
        Blocks.Block.CreateLink(Multiply39.OutputPorts("Output"), Add7.InputPorts("Input3"))
        ' The completed sum goes two ways: to LessThan1 as the value being compared, and to
        ' Multiplexer1 Input0 as one of the two candidates for the output.
        Blocks.Block.CreateLink(Add7.OutputPorts("Output"), LessThan1.InputPorts("Input1"))
        Blocks.Block.CreateLink(Add7.OutputPorts("Output"), Multiplexer1.InputPorts("Input0"))
        Blocks.Block.CreateLink(Multiply40.OutputPorts("Output"), Multiply38.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply41.OutputPorts("Output"), Multiply39.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply42.OutputPorts("Output"), Add7.InputPorts("Input4"))
        ' Divide2 alone drives the exported output, so every path to the final value passes
        ' through it.
        Blocks.Block.CreateLink(Divide2.OutputPorts("Output"), Me.OutputPorts("Airflow Calculation"))
        Blocks.Block.CreateLink(Multiply43.OutputPorts("Output"), Multiply42.InputPorts("Input1"))
        Blocks.Block.CreateLink(Multiply44.OutputPorts("Output"), Add7.InputPorts("Input5"))
        ' Constant37 sits on Divide2's Input2, the divisor side, matching how Constant1 sits on
        ' Divide1's Input2.
        Blocks.Block.CreateLink(Constant37.OutputPorts("Output"), Divide2.InputPorts("Input2"))
        Blocks.Block.CreateLink(Multiply45.OutputPorts("Output"), Multiply44.InputPorts("Input1"))
        ' The multiplexer's chosen value is the numerator of the final division.
        Blocks.Block.CreateLink(Multiplexer1.OutputPorts("Output"), Divide2.InputPorts("Input1"))
        ' The comparison result is the Select signal. It decides whether the sum on Input0 or
        ' Constant38 on Input1 reaches Divide2, so the output is one of those two divided by
        ' 2.11888.
        Blocks.Block.CreateLink(LessThan1.OutputPorts("Output"), Multiplexer1.InputPorts("Select"))
        ' Constant38 feeds both the comparison and Input1, so changing its value moves the
        ' threshold and the substituted value together.
        Blocks.Block.CreateLink(Constant38.OutputPorts("Output"), LessThan1.InputPorts("Input2"))
        Blocks.Block.CreateLink(Constant38.OutputPorts("Output"), Multiplexer1.InputPorts("Input1"))
        ' Velocity pressure has exactly one consumer, the numerator of Divide1; every term sees it
        ' only through s.
        Blocks.Block.CreateLink(Me.InputPorts("Velocity Pressure"), Divide1.InputPorts("Input1"))
        ' Damper position goes directly into Multiply4, Multiply6, Multiply8 and Multiply10, the
        ' four d^1 terms.
        Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Multiply4.InputPorts("Input1"))
        Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Multiply6.InputPorts("Input1"))
        Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Multiply8.InputPorts("Input1"))
        Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Multiply10.InputPorts("Input1"))
        ' The remaining five links feed d to the Power blocks in the order Power3, Power7, Power6,
        ' Power4, Power5. Link order does not decide which exponent each block applies; that comes
        ' from the block's own Exponent constant.
        Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Power3.InputPorts("Input"))
        Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Power7.InputPorts("Input"))
        Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Power6.InputPorts("Input"))
        Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Power4.InputPorts("Input"))
        Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Power5.InputPorts("Input"))

    End Sub
End Class
