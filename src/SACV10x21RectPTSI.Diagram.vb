Partial Public Class SACV10x21RectPTSI

    Inherits Distech.Gpl.Model.Shapes.Blocks.CompositeBlock

    ''' <summary>
    ''' This method builds the block graph only; no arithmetic runs here. Velocity pressure becomes
    ''' s = sqrt(VP/248.84). A 7×4 polynomial in damper position D and s is summed through
    ''' Add1..Add7, floored at Const38, and divided by Const37. Calling it again adds another full
    ''' set of shapes to Me.Shapes.
    ''' </summary>
    Public Sub CreateBlocks()
        ' The lowest shape, Const38, ends at y 1692, just inside this page height.
        Me.PageSize = New System.Drawing.Size(1100, 1700)

        ' Roles can be read from the links: Power1 = s^2, Power2 = s^3, and Power3..Power7 =
        ' D^2..D^6. Const9, 11, 21, 25, 28, 32 and 34 are exponents. Const1 and Const37 are
        ' divisors, and the other 28 Const blocks are coefficients.
        Dim Divide1 As New Distech.Gpl.Model.Shapes.Blocks.Divide()
        ' The declarations below run in the same top-to-bottom order as the Bounds assignments and
        ' the Shapes.Add calls further down, each list sorted by the top edge of the shape on the
        ' page, so a new block inserted at the matching point in all three lists keeps them
        ' aligned.
        Dim Const1 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        ' SquareRoot1 is the only square root in the graph, and every power of s used later (s,
        ' s^2, s^3) is taken from its one output, so all 21 s-dependent terms share this single
        ' result.
        Dim SquareRoot1 As New Distech.Gpl.Model.Shapes.Blocks.SquareRoot()
        ' The label numbers count 1 to 28, while the coefficient constants are named Const2 to
        ' Const36 with gaps at the exponents, so a label's number is not the number in its
        ' constant's name.
        Dim shape1 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Const2 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape2 As New Distech.Gpl.Model.Shapes.TextShape()
        ' Multiply1 is one of nine single-stage products, each a coefficient times one power of s
        ' or of D that goes straight into an adder. The other 36 Multiply blocks work in pairs to
        ' build the 18 terms that have both a D power and an s power, for 45 in all.
        Dim Multiply1 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const3 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape3 As New Distech.Gpl.Model.Shapes.TextShape()
        ' Add1 heads a chain of seven adders. Add1 uses four inputs and Add2..Add7 use five each,
        ' so 34 input ports are wired: six carry the running total, and 28 take the constant term
        ' plus the 27 products.
        Dim Add1 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Const4 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape4 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply2 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const5 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape5 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Const6 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply3 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Add2 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim shape6 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Const7 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        ' Seven Power blocks are declared. Power1 and Power2 take s, and Power3..Power7 each take
        ' raw damper position, so no power is built from a lower one, and changing one block's
        ' exponent affects only the terms that block feeds.
        Dim Power1 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim shape7 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply4 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const8 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Const9 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape8 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply5 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const10 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Const11 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape9 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply6 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const12 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Power2 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim shape10 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply7 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const13 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply8 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim shape11 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Const14 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply9 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim shape12 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply10 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const15 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape13 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Const16 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape14 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply11 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Add3 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Const17 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape15 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply12 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const18 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape16 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply13 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const19 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply14 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim shape17 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Power3 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Const20 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply15 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim shape18 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Const21 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply16 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const22 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape19 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply17 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const23 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape20 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Power4 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Const24 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape21 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply18 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const25 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Const26 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply19 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Add4 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim shape22 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Power5 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Const27 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply20 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim shape23 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Const28 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply21 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const29 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape24 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply22 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const30 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Power6 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim shape25 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply23 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const31 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Const32 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape26 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply24 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Power7 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Const33 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim shape27 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Const34 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Const35 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply25 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim shape28 As New Distech.Gpl.Model.Shapes.TextShape()
        Dim Multiply26 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const36 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Add5 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Multiply27 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply28 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply29 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply30 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply31 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply32 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Add6 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Multiply33 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply34 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply35 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply36 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply37 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply38 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply39 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Add7 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Multiply40 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply41 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply42 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        ' Divide1 and Divide2 are the only divisions. Divide1 works on the input before the fit,
        ' and Divide2 works on the result after the floor.
        Dim Divide2 As New Distech.Gpl.Model.Shapes.Blocks.Divide()
        Dim Multiply43 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Multiply44 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Const37 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()
        Dim Multiply45 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        ' Multiplexer, LessThan and Const38 form the only stage between Add7 and Divide2, so the
        ' summed fit is compared and possibly replaced from below, but nothing limits it from
        ' above.
        Dim Multiplexer As New Distech.Gpl.Model.Shapes.Blocks.Multiplexer()
        Dim LessThan As New Distech.Gpl.Model.Shapes.Blocks.LessThan()
        Dim Const38 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric()

        ' Velocity pressure reaches the fit only through Divide1 and the square root. No term uses
        ' it directly.
        Me.CreateExportedInput("Velocity Pressure", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New System.Drawing.Point(60, 12))
        ' Damper position enters nine places: the four D^1 multiplies and Power3..Power7.
        Me.CreateExportedInput("Damper Position", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New System.Drawing.Point(60, 36))
        ' This port receives Divide2's result, the floored fit after division by Const37.
        Me.CreateExportedOutput("Airflow Calculation", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New System.Drawing.Point(996, 1380))

        ' Divide1 sits between Const1 at x 264 and SquareRoot1 at x 576, so the pressure path
        ' reads left to right across the top rows before the coefficient rows begin at y 144.
        Divide1.Bounds = New System.Drawing.Rectangle(384, 36, 96, 60)
        ' Const1 scales velocity pressure before the square root: s = sqrt(VP / 248.84). For
        ' example, VP 248.84 gives s = 1, VP 995.36 gives s = 2, and VP 62.21 gives s = 0.5. Every
        ' coefficient is fitted against s, so changing this divisor changes every term. A negative
        ' VP gives a negative ratio, which has no real square root, so the fit only has meaning
        ' for VP of zero or more.
        Const1.SingleValue = 248.84F
        ' Constants are drawn 96×12. All 28 coefficient constants share x 12, and the seven
        ' exponent constants sit in a second column at x 132 to 156. Const1, Const37 and Const38
        ' stand apart, so each kind can be told apart on the page.
        Const1.Bounds = New System.Drawing.Rectangle(264, 72, 96, 12)
        ' SquareRoot1 output s feeds Power1, Power2 and the seven direct s terms. A change here
        ' reaches every term except the seven that use no s.
        SquareRoot1.Bounds = New System.Drawing.Rectangle(576, 84, 96, 48)
        ' Each of the 28 labels gets the same six assignments in the same order: square corners,
        ' text, centred alignment, a visible border, 16 pt Arial, and a 48×26 box at x 12. A new
        ' label should copy all six to match the others.
        shape1.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        ' The text shapes 1..28 have no ports linked. They only number the 28 coefficient
        ' constants in layout order and do not affect the result.
        shape1.Text = "1"
        shape1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape1.BorderVisible = True
        ' A new Font instance is created for each label, so changing the label typeface or size
        ' means editing all 28 of these lines.
        shape1.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape1.Bounds = New System.Drawing.Rectangle(12, 120, 48, 26)
        ' Const2 is the constant term of the fit. With VP = 0 and damper 0, Q = 7.494749, not
        ' zero, and the output is about 7.494749 / 2.11888 ≈ 3.54 unless Const38 is higher.
        Const2.SingleValue = 7.494749F
        ' Const2 is the only coefficient wired straight into an adder with no Multiply in between.
        ' It takes Add1.Input1, the slot that every later adder uses for the running total.
        Const2.Bounds = New System.Drawing.Rectangle(12, 144, 96, 12)
        shape2.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape2.Text = "2"
        shape2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape2.BorderVisible = True
        shape2.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape2.Bounds = New System.Drawing.Rectangle(12, 156, 48, 26)
        ' Multiply1 computes Const3·s and feeds Add1.Input2. At VP 995.36 (s = 2) the term is
        ' −188.70762, exactly twice its value at s = 1, because it is linear in s.
        Multiply1.Bounds = New System.Drawing.Rectangle(444, 168, 96, 60)
        ' Const3, Const4 and Const5 are the s, s^2 and s^3 coefficients of the D^0 row. With D = 0
        ' and s = 1: 7.494749 − 94.35381 + 476.9089 − 286.7536 ≈ 103.296, which gives an output of
        ' about 48.75.
        Const3.SingleValue = -94.35381F
        ' Const3..Const5 are only ever multiplied by s, s^2 and s^3, never by damper position, so
        ' together with Const2 they alone fix the fit whenever D is 0.
        Const3.Bounds = New System.Drawing.Rectangle(12, 180, 96, 12)
        shape3.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape3.Text = "3"
        shape3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape3.BorderVisible = True
        shape3.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape3.Bounds = New System.Drawing.Rectangle(12, 192, 48, 26)
        ' Add1 has four inputs: the constant term plus the s, s^2 and s^3 terms of the D^0 row.
        Add1.Bounds = New System.Drawing.Rectangle(648, 204, 96, 84)
        ' Multiply2 applies this value to Power1's s^2. At VP 62.21 (s = 0.5) the term is
        ' 476.9089·0.25 ≈ 119.23, and at s = 2 it is 1907.6356.
        Const4.SingleValue = 476.9089F
        Const4.Bounds = New System.Drawing.Rectangle(12, 216, 96, 12)
        shape4.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape4.Text = "4"
        shape4.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape4.BorderVisible = True
        shape4.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape4.Bounds = New System.Drawing.Rectangle(12, 228, 48, 26)
        ' Multiply2 feeds Add1.Input3. Its Input1 is the coefficient and its Input2 is s^2, the
        ' same port split used by Multiply1 and Multiply3.
        Multiply2.Bounds = New System.Drawing.Rectangle(444, 228, 96, 60)
        ' Const5 dominates at larger s. At s = 2 and D = 0 the s^3 term is −2294.0288, and the
        ' whole D^0 row is about −567.61 (7.494749 − 188.70762 + 1907.6356 − 2294.0288), so there
        ' the floor decides the output unless Const38 is below that.
        Const5.SingleValue = -286.7536F
        Const5.Bounds = New System.Drawing.Rectangle(12, 252, 96, 12)
        shape5.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape5.Text = "5"
        shape5.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape5.BorderVisible = True
        shape5.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape5.Bounds = New System.Drawing.Rectangle(12, 264, 48, 26)
        ' Const6, Const7, Const8 and Const10 form the D^1 row: −5.800554·D, 56.5605·D·s,
        ' −193.5352·D·s^2 and 106.3506·D·s^3. In this row D is multiplied by the s power first and
        ' the coefficient is applied second. In the D^2..D^6 rows the coefficient is applied to
        ' the D power first.
        Const6.SingleValue = -5.800554F
        ' Const6 is the single-stage term of the D^1 row, applied through Multiply4. Each of the
        ' D^2..D^6 rows has one matching term with no s factor, in Multiply11, 18, 25, 37 and 30.
        Const6.Bounds = New System.Drawing.Rectangle(12, 288, 96, 12)
        ' Multiply3 computes Const5·s^3 and fills Add1.Input4, the last of Add1's four wired
        ' inputs.
        Multiply3.Bounds = New System.Drawing.Rectangle(444, 288, 96, 60)
        ' Add2 takes the running sum on Input1 and the four D^1 terms on Input2..Input5. Add3,
        ' Add4 and Add5 follow the same pattern for D^2, D^3 and D^4.
        Add2.Bounds = New System.Drawing.Rectangle(780, 288, 96, 96)
        shape6.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape6.Text = "6"
        shape6.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape6.BorderVisible = True
        shape6.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape6.Bounds = New System.Drawing.Rectangle(12, 300, 48, 26)
        ' Const7 reaches the sum as 56.5605·(D·s). At s = 1 the four D^1 coefficients total
        ' −36.424654, so this row subtracts about 36.42 per unit of D, which is 364.24654 at D =
        ' 10.
        Const7.SingleValue = 56.5605F
        Const7.Bounds = New System.Drawing.Rectangle(12, 324, 96, 12)
        ' Power1 squares s (exponent Const9 = 2). Its output is shared by the seven s^2 terms, one
        ' for each damper power.
        Power1.Bounds = New System.Drawing.Rectangle(252, 324, 108, 60)
        shape7.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape7.Text = "7"
        shape7.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape7.BorderVisible = True
        shape7.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape7.Bounds = New System.Drawing.Rectangle(12, 336, 48, 26)
        ' Multiply4's Input1 is raw damper position, so this is the one D^1 product with no s
        ' factor. It changes with D but not with velocity pressure.
        Multiply4.Bounds = New System.Drawing.Rectangle(444, 348, 96, 60)
        ' Multiply7 applies this value to D·s^2 from Multiply8. It is the largest D^1 coefficient,
        ' so at s = 2 the term is −193.5352·4·D = −774.1408·D.
        Const8.SingleValue = -193.5352F
        Const8.Bounds = New System.Drawing.Rectangle(12, 360, 96, 12)
        ' Const9 is an exponent, not a coefficient. It has no number label, because the labels
        ' 1..28 mark only coefficients.
        Const9.SingleValue = 2.0F
        ' Changing this exponent would change all seven terms fed by Power1 together, one in each
        ' damper row, because Power1 is their only source of s^2.
        Const9.Bounds = New System.Drawing.Rectangle(132, 360, 96, 12)
        shape8.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape8.Text = "8"
        shape8.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape8.BorderVisible = True
        shape8.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape8.Bounds = New System.Drawing.Rectangle(12, 372, 48, 26)
        ' Multiply5 is the second stage of the D·s term. Multiply6 supplies D·s on Input1, Const7
        ' arrives on Input2, and the product goes to Add2.Input3.
        Multiply5.Bounds = New System.Drawing.Rectangle(600, 384, 96, 60)
        ' Const10 weights D·s^3 through Multiply9. At s = 0.5 that term is 106.3506·0.125·D ≈
        ' 13.29·D, and at s = 2 it is 850.8048·D.
        Const10.SingleValue = 106.3506F
        Const10.Bounds = New System.Drawing.Rectangle(12, 396, 96, 12)
        ' Const11 is Power2's exponent. The seven exponent constants are all whole numbers, 2 and
        ' 3 for s and 2 through 6 for D, and none of them carries a number label.
        Const11.SingleValue = 3.0F
        Const11.Bounds = New System.Drawing.Rectangle(132, 396, 96, 12)
        shape9.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape9.Text = "9"
        shape9.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape9.BorderVisible = True
        shape9.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape9.Bounds = New System.Drawing.Rectangle(12, 408, 48, 26)
        ' Multiply6 takes raw damper position on Input1 and s on Input2. Its product D·s is never
        ' summed directly and is only passed on to Multiply5.
        Multiply6.Bounds = New System.Drawing.Rectangle(444, 408, 96, 60)
        ' Const12, Const13, Const14 and Const15 are the s^0..s^3 coefficients of the D^2 row. At s
        ' = 1 they sum to about 4.228, so at D = 10 this row adds about 422.8.
        Const12.SingleValue = 0.8016402F
        ' Const12 is the single-stage D^2 coefficient. Multiply11 applies it to Power3's output
        ' and sends the result straight to Add3.Input2. At D = 10 and VP 0 it adds 80.16402.
        Const12.Bounds = New System.Drawing.Rectangle(12, 432, 96, 12)
        ' Power2 cubes s (exponent Const11 = 3) and feeds the seven s^3 terms.
        Power2.Bounds = New System.Drawing.Rectangle(240, 432, 108, 60)
        shape10.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape10.Text = "10"
        shape10.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape10.BorderVisible = True
        shape10.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape10.Bounds = New System.Drawing.Rectangle(12, 444, 48, 26)
        ' Multiply7 multiplies D·s^2 from Multiply8 by Const8 and feeds Add2.Input4.
        Multiply7.Bounds = New System.Drawing.Rectangle(600, 444, 96, 60)
        ' Const13 enters Multiply13 with D^2, and Multiply12 then multiplies the result by s. At D
        ' = 10 and s = 1 the term is −677.4459.
        Const13.SingleValue = -6.774459F
        Const13.Bounds = New System.Drawing.Rectangle(12, 468, 96, 12)
        ' Multiply8 forms D·s^2 from raw damper position and Power1's output, for Multiply7 to
        ' weight.
        Multiply8.Bounds = New System.Drawing.Rectangle(444, 468, 96, 60)
        shape11.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape11.Text = "11"
        shape11.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape11.BorderVisible = True
        shape11.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape11.Bounds = New System.Drawing.Rectangle(12, 480, 48, 26)
        ' Const14 is scaled by D^2 in Multiply15 and by s^2 in Multiply14. At D = 10 and s = 1 it
        ' gives +2141.429, against −677.4459 and −1121.345 from Const13 and Const15, so the row
        ' nets only 422.80212. A change of 0.01 here moves the fit by 1.0 at that point.
        Const14.SingleValue = 21.41429F
        Const14.Bounds = New System.Drawing.Rectangle(12, 504, 96, 12)
        ' Multiply9 applies Const10 to D·s^3 from Multiply10 and fills Add2.Input5, the last D^1
        ' slot.
        Multiply9.Bounds = New System.Drawing.Rectangle(600, 504, 96, 60)
        shape12.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape12.Text = "12"
        shape12.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape12.BorderVisible = True
        shape12.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape12.Bounds = New System.Drawing.Rectangle(12, 516, 48, 26)
        ' Multiply10 forms D·s^3. Multiply4, 6, 8 and 10 are the only products that take raw
        ' damper position.
        Multiply10.Bounds = New System.Drawing.Rectangle(444, 528, 96, 60)
        ' Const15 is scaled by D^2 in Multiply17 and then by s^3 in Multiply16, whose result
        ' enters Add3.Input5.
        Const15.SingleValue = -11.21345F
        Const15.Bounds = New System.Drawing.Rectangle(12, 540, 96, 12)
        shape13.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape13.Text = "13"
        shape13.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape13.BorderVisible = True
        shape13.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape13.Bounds = New System.Drawing.Rectangle(12, 552, 48, 26)
        ' Const16, Const17, Const18 and Const19 form the D^3 row. Each is multiplied by Power4
        ' (D^3) and then by s, s^2 or s^3.
        Const16.SingleValue = -0.04019945F
        ' Const16 is the single-stage D^3 coefficient, applied in Multiply18 and sent to
        ' Add4.Input2. At D = 10 and VP 0 it subtracts 40.19945.
        Const16.Bounds = New System.Drawing.Rectangle(12, 576, 96, 12)
        shape14.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape14.Text = "14"
        shape14.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape14.BorderVisible = True
        shape14.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape14.Bounds = New System.Drawing.Rectangle(12, 588, 48, 26)
        ' Multiply11 is Const12·D^2 and needs no s stage, so it goes straight into Add3.Input2.
        Multiply11.Bounds = New System.Drawing.Rectangle(444, 600, 96, 60)
        ' Add3's four term inputs come from Multiply11, 12, 14 and 16, which are the s^0 to s^3
        ' terms of the D^2 row in port order.
        Add3.Bounds = New System.Drawing.Rectangle(756, 600, 96, 96)
        ' Const17 is multiplied by D^3 in Multiply20 and by s in Multiply19, whose result fills
        ' Add4.Input3.
        Const17.SingleValue = 0.3418872F
        Const17.Bounds = New System.Drawing.Rectangle(12, 612, 96, 12)
        shape15.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape15.Text = "15"
        shape15.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape15.BorderVisible = True
        shape15.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape15.Bounds = New System.Drawing.Rectangle(12, 624, 48, 26)
        ' Multiply12 multiplies Const13·D^2 from Multiply13 by s and fills Add3.Input3.
        Multiply12.Bounds = New System.Drawing.Rectangle(600, 624, 96, 60)
        ' Const18 is multiplied by D^3 in Multiply22 and by s^2 in Multiply21, whose result fills
        ' Add4.Input4.
        Const18.SingleValue = -0.9343175F
        Const18.Bounds = New System.Drawing.Rectangle(12, 648, 96, 12)
        shape16.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape16.Text = "16"
        shape16.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape16.BorderVisible = True
        shape16.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape16.Bounds = New System.Drawing.Rectangle(12, 660, 48, 26)
        Multiply13.Bounds = New System.Drawing.Rectangle(444, 660, 96, 60)
        ' Const19 is multiplied by D^3 in Multiply24 and by s^3 in Multiply23, whose result fills
        ' Add4.Input5. At s = 1 the D^3 coefficients total about −0.157453, so this row subtracts
        ' about 157.45 at D = 10.
        Const19.SingleValue = 0.4751766F
        Const19.Bounds = New System.Drawing.Rectangle(12, 684, 96, 12)
        ' Multiply14 multiplies Const14·D^2 from Multiply15 by s^2 and fills Add3.Input4.
        Multiply14.Bounds = New System.Drawing.Rectangle(600, 684, 96, 60)
        shape17.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape17.Text = "17"
        shape17.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape17.BorderVisible = True
        shape17.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape17.Bounds = New System.Drawing.Rectangle(12, 696, 48, 26)
        ' Power3..Power7 raise damper position to the powers 2..6, taken from Const21, 25, 28, 32
        ' and 34.
        Power3.Bounds = New System.Drawing.Rectangle(252, 696, 108, 60)
        ' Const20, Const22, Const23 and Const24 form the D^4 row. They are fed by Power5 (D^4) and
        ' summed in Add5.
        Const20.SingleValue = 0.0009070472F
        ' Const20 is applied to D^4 in Multiply25 and enters Add5.Input2 with no s factor. At D =
        ' 10 it adds 9.070472.
        Const20.Bounds = New System.Drawing.Rectangle(12, 720, 96, 12)
        Multiply15.Bounds = New System.Drawing.Rectangle(444, 720, 96, 60)
        shape18.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape18.Text = "18"
        shape18.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape18.BorderVisible = True
        shape18.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape18.Bounds = New System.Drawing.Rectangle(12, 732, 48, 26)
        ' Const21 is Power3's exponent, so changing it alters all four D^2 terms at once.
        Const21.SingleValue = 2.0F
        Const21.Bounds = New System.Drawing.Rectangle(132, 732, 96, 12)
        ' Multiply16 multiplies Const15·D^2 from Multiply17 by s^3 and fills Add3.Input5.
        Multiply16.Bounds = New System.Drawing.Rectangle(600, 744, 96, 60)
        ' Const22 is applied to D^4 in Multiply27 and then to s in Multiply26, whose result fills
        ' Add5.Input3.
        Const22.SingleValue = -0.007300501F
        Const22.Bounds = New System.Drawing.Rectangle(12, 756, 96, 12)
        shape19.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape19.Text = "19"
        shape19.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape19.BorderVisible = True
        shape19.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape19.Bounds = New System.Drawing.Rectangle(12, 768, 48, 26)
        Multiply17.Bounds = New System.Drawing.Rectangle(444, 780, 96, 60)
        ' Const23 is applied to D^4 in Multiply29 and then to s^2 in Multiply28, whose result
        ' fills Add5.Input4.
        Const23.SingleValue = 0.01891009F
        Const23.Bounds = New System.Drawing.Rectangle(12, 792, 96, 12)
        shape20.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape20.Text = "20"
        shape20.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape20.BorderVisible = True
        shape20.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape20.Bounds = New System.Drawing.Rectangle(12, 804, 48, 26)
        ' Power4 raises raw damper position to Const25 = 3 and feeds the four D^3 products,
        ' Multiply18, 20, 22 and 24.
        Power4.Bounds = New System.Drawing.Rectangle(264, 816, 108, 60)
        ' Const24 is applied to D^4 in Multiply33 and then to s^3 in Multiply32, whose result
        ' fills Add5.Input5. At s = 1 the D^4 coefficients total about 0.0030963, so this row adds
        ' about 30.96 at D = 10.
        Const24.SingleValue = -0.009420341F
        Const24.Bounds = New System.Drawing.Rectangle(12, 828, 96, 12)
        shape21.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape21.Text = "21"
        shape21.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape21.BorderVisible = True
        shape21.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape21.Bounds = New System.Drawing.Rectangle(12, 840, 48, 26)
        Multiply18.Bounds = New System.Drawing.Rectangle(444, 840, 96, 60)
        Const25.SingleValue = 3.0F
        Const25.Bounds = New System.Drawing.Rectangle(144, 852, 96, 12)
        ' Const26, Const27, Const29 and Const30 form the D^5 row. They are fed by Power6 (D^5) and
        ' summed in Add7, after the D^6 row.
        Const26.SingleValue = -9.261056E-06F
        ' Const26 is applied to D^5 in Multiply37, the D^5 term with no s factor. At D = 10 it is
        ' −0.9261056.
        Const26.Bounds = New System.Drawing.Rectangle(12, 864, 96, 12)
        Multiply19.Bounds = New System.Drawing.Rectangle(600, 864, 96, 60)
        ' Add4's term inputs come from Multiply18, 19, 21 and 23, which are the s^0 to s^3 terms
        ' of the D^3 row.
        Add4.Bounds = New System.Drawing.Rectangle(756, 864, 96, 96)
        shape22.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape22.Text = "22"
        shape22.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape22.BorderVisible = True
        shape22.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape22.Bounds = New System.Drawing.Rectangle(12, 876, 48, 26)
        ' Power5 raises damper position to Const28 = 4 and feeds Multiply25, 27, 29 and 33.
        Power5.Bounds = New System.Drawing.Rectangle(264, 876, 108, 60)
        ' Const27 is applied to D^5 in Multiply41 and then to s in Multiply39, whose result fills
        ' Add7.Input3.
        Const27.SingleValue = 7.251529E-05F
        Const27.Bounds = New System.Drawing.Rectangle(12, 900, 96, 12)
        Multiply20.Bounds = New System.Drawing.Rectangle(444, 900, 96, 60)
        shape23.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape23.Text = "23"
        shape23.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape23.BorderVisible = True
        shape23.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape23.Bounds = New System.Drawing.Rectangle(12, 912, 48, 26)
        Const28.SingleValue = 4.0F
        Const28.Bounds = New System.Drawing.Rectangle(156, 912, 96, 12)
        Multiply21.Bounds = New System.Drawing.Rectangle(600, 924, 96, 60)
        ' Const29 is applied to D^5 in Multiply43 and then to s^2 in Multiply42, whose result
        ' fills Add7.Input4.
        Const29.SingleValue = -0.000178097F
        Const29.Bounds = New System.Drawing.Rectangle(12, 936, 96, 12)
        shape24.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape24.Text = "24"
        shape24.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape24.BorderVisible = True
        shape24.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape24.Bounds = New System.Drawing.Rectangle(12, 948, 48, 26)
        Multiply22.Bounds = New System.Drawing.Rectangle(444, 960, 96, 60)
        ' Const30 is applied to D^5 in Multiply45 and then to s^3 in Multiply44, whose result
        ' fills Add7.Input5. At s = 1 the D^5 coefficients total about −2.7522e-05, so the row
        ' subtracts about 2.75 at D = 10.
        Const30.SingleValue = 8.732066E-05F
        Const30.Bounds = New System.Drawing.Rectangle(12, 972, 96, 12)
        ' Power6 raises damper position to Const32 = 5 and feeds Multiply37, 41, 43 and 45, all of
        ' which end in Add7.
        Power6.Bounds = New System.Drawing.Rectangle(276, 972, 108, 60)
        shape25.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape25.Text = "25"
        shape25.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape25.BorderVisible = True
        shape25.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape25.Bounds = New System.Drawing.Rectangle(12, 984, 48, 26)
        Multiply23.Bounds = New System.Drawing.Rectangle(600, 984, 96, 60)
        ' Const31, Const33, Const35 and Const36 form the D^6 row. Their values are near 1e-7, but
        ' D^6 grows fast. At D = 10 and s = 1 the row still adds about 0.089.
        Const31.SingleValue = 3.483347E-08F
        ' Coefficients are Single literals, so each keeps about seven significant digits. Values
        ' as small as this one keep that same relative precision, because floating point scales
        ' with magnitude.
        Const31.Bounds = New System.Drawing.Rectangle(12, 1008, 96, 12)
        Const32.SingleValue = 5.0F
        Const32.Bounds = New System.Drawing.Rectangle(156, 1008, 96, 12)
        shape26.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape26.Text = "26"
        shape26.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape26.BorderVisible = True
        shape26.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape26.Bounds = New System.Drawing.Rectangle(12, 1020, 48, 26)
        Multiply24.Bounds = New System.Drawing.Rectangle(444, 1020, 96, 60)
        ' Power7 raises damper position to Const34 = 6 and feeds Multiply30, 34, 36 and 40, whose
        ' terms all end in Add6.
        Power7.Bounds = New System.Drawing.Rectangle(276, 1032, 108, 60)
        ' Const33 is applied to D^6 in Multiply34 and then to s in Multiply31, whose result fills
        ' Add6.Input3.
        Const33.SingleValue = -2.71445E-07F
        Const33.Bounds = New System.Drawing.Rectangle(12, 1044, 96, 12)
        shape27.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape27.Text = "27"
        shape27.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape27.BorderVisible = True
        shape27.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape27.Bounds = New System.Drawing.Rectangle(12, 1056, 48, 26)
        Const34.SingleValue = 6.0F
        Const34.Bounds = New System.Drawing.Rectangle(156, 1068, 96, 12)
        ' Const35 is applied to D^6 in Multiply36 and then to s^2 in Multiply35, whose result
        ' fills Add6.Input4.
        Const35.SingleValue = 6.310497E-07F
        Const35.Bounds = New System.Drawing.Rectangle(12, 1080, 96, 12)
        Multiply25.Bounds = New System.Drawing.Rectangle(444, 1080, 96, 60)
        shape28.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        shape28.Text = "28"
        shape28.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        shape28.BorderVisible = True
        shape28.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        shape28.Bounds = New System.Drawing.Rectangle(12, 1092, 48, 26)
        Multiply26.Bounds = New System.Drawing.Rectangle(600, 1104, 96, 60)
        ' Const36 is applied to D^6 in Multiply40 and then to s^3 in Multiply38, whose result
        ' fills Add6.Input5.
        Const36.SingleValue = -3.057189E-07F
        Const36.Bounds = New System.Drawing.Rectangle(12, 1116, 96, 12)
        ' Add5 takes Add4's total on Input1 and the D^4 terms from Multiply25, 26, 28 and 32.
        Add5.Bounds = New System.Drawing.Rectangle(780, 1128, 96, 96)
        Multiply27.Bounds = New System.Drawing.Rectangle(444, 1140, 96, 60)
        Multiply28.Bounds = New System.Drawing.Rectangle(600, 1164, 96, 60)
        Multiply29.Bounds = New System.Drawing.Rectangle(444, 1200, 96, 60)
        ' The D^6 products sit in two left-hand columns: x 36 for the coefficient·D^6 stage and x
        ' 192 for the s stage. Every other row uses the x 444 and x 600 columns instead.
        Multiply30.Bounds = New System.Drawing.Rectangle(36, 1212, 96, 60)
        Multiply31.Bounds = New System.Drawing.Rectangle(192, 1224, 96, 60)
        Multiply32.Bounds = New System.Drawing.Rectangle(600, 1224, 96, 60)
        ' Add6 adds the D^6 row (Multiply30, 31, 35, 38), not D^5. Each Add carries the earlier
        ' sum on Input1, so removing any Add in the Add1..Add7 chain drops every row before it.
        Add6.Bounds = New System.Drawing.Rectangle(780, 1236, 96, 96)
        ' Multiply33 is Const24·D^4, the first stage of the D^4·s^3 term that Multiply32 finishes.
        Multiply33.Bounds = New System.Drawing.Rectangle(444, 1260, 96, 60)
        Multiply34.Bounds = New System.Drawing.Rectangle(36, 1272, 96, 60)
        Multiply35.Bounds = New System.Drawing.Rectangle(192, 1284, 96, 60)
        Multiply36.Bounds = New System.Drawing.Rectangle(36, 1332, 96, 60)
        Multiply37.Bounds = New System.Drawing.Rectangle(444, 1332, 96, 60)
        Multiply38.Bounds = New System.Drawing.Rectangle(192, 1344, 96, 60)
        Multiply39.Bounds = New System.Drawing.Rectangle(600, 1344, 96, 60)
        ' Add7 produces the finished fit Q, the sum of c(i,j)·D^i·s^j for damper powers i = 0..6
        ' and root powers j = 0..3, which is 28 coefficients. It takes the D^5 row, while Add6
        ' takes the D^6 row, so the chain does not run in power order. The sum is the same, but a
        ' search for D^5 terms belongs here.
        Add7.Bounds = New System.Drawing.Rectangle(780, 1344, 96, 96)
        ' Multiply40 is Const36·D^6, which is passed to Multiply38 for the s^3 factor.
        Multiply40.Bounds = New System.Drawing.Rectangle(36, 1392, 96, 60)
        Multiply41.Bounds = New System.Drawing.Rectangle(444, 1392, 96, 60)
        Multiply42.Bounds = New System.Drawing.Rectangle(600, 1404, 96, 60)
        ' Divide2 takes the multiplexer's output on Input1 and Const37 on Input2. At s = 1 and D =
        ' 1 the fit is about 70.945 and the output is about 33.48, provided Const38 is not above
        ' 70.945.
        Divide2.Bounds = New System.Drawing.Rectangle(936, 1440, 96, 60)
        Multiply43.Bounds = New System.Drawing.Rectangle(444, 1452, 96, 60)
        ' Multiply44 finishes the D^5·s^3 term by multiplying Multiply45's Const30·D^5 by s^3.
        Multiply44.Bounds = New System.Drawing.Rectangle(600, 1464, 96, 60)
        ' Const37 divides the floored fit to give the exported unit. The floor is applied first,
        ' so Const38 is compared in the fit's own units, not the output's. For example, a fit of
        ' 211.888 becomes 100, and a fit of 103.296 becomes about 48.75.
        Const37.SingleValue = 2.11888F
        Const37.Bounds = New System.Drawing.Rectangle(828, 1476, 96, 12)
        ' Multiply45 is Const30·D^5, the first stage of the term that Multiply44 finishes.
        Multiply45.Bounds = New System.Drawing.Rectangle(444, 1512, 96, 60)
        ' Input0 carries the fit and Input1 carries Const38. A true LessThan result selects
        ' Input1, so the output is never below Const38. In effect this is max(Q, Const38), applied
        ' before the unit division.
        Multiplexer.Bounds = New System.Drawing.Rectangle(960, 1524, 96, 72)
        ' The test is strict. A fit exactly equal to Const38 goes through Input0 unchanged, which
        ' gives the same number. Only values strictly below Const38 switch the multiplexer to
        ' Input1.
        LessThan.Bounds = New System.Drawing.Rectangle(816, 1596, 120, 60)
        ' Const38 is both the comparison threshold (LessThan.Input2) and the replacement value
        ' (Multiplexer.Input1), so the two always move together. Splitting them needs a second
        ' constant. This method sets only its bounds, not its SingleValue.
        Const38.Bounds = New System.Drawing.Rectangle(636, 1680, 96, 12)

        ' Every shape, labels included, is added to Me.Shapes after all its properties are set and
        ' before any CreateLink call, so each link below joins two shapes that are already in the
        ' collection.
        Me.Shapes.Add(Divide1)
        Me.Shapes.Add(Const1)
        Me.Shapes.Add(SquareRoot1)
        ' Labels are added among the blocks at their drawing position, so the 28 label adds are
        ' mixed in with the block adds rather than grouped together.
        Me.Shapes.Add(shape1)
        Me.Shapes.Add(Const2)
        Me.Shapes.Add(shape2)
        Me.Shapes.Add(Multiply1)
        Me.Shapes.Add(Const3)
        Me.Shapes.Add(shape3)
        Me.Shapes.Add(Add1)
        Me.Shapes.Add(Const4)
        Me.Shapes.Add(shape4)
        Me.Shapes.Add(Multiply2)
        Me.Shapes.Add(Const5)
        Me.Shapes.Add(shape5)
        Me.Shapes.Add(Const6)
        Me.Shapes.Add(Multiply3)
        Me.Shapes.Add(Add2)
        Me.Shapes.Add(shape6)
        Me.Shapes.Add(Const7)
        Me.Shapes.Add(Power1)
        Me.Shapes.Add(shape7)
        Me.Shapes.Add(Multiply4)
        Me.Shapes.Add(Const8)
        Me.Shapes.Add(Const9)
        Me.Shapes.Add(shape8)
        Me.Shapes.Add(Multiply5)
        Me.Shapes.Add(Const10)
        Me.Shapes.Add(Const11)
        Me.Shapes.Add(shape9)
        Me.Shapes.Add(Multiply6)
        Me.Shapes.Add(Const12)
        Me.Shapes.Add(Power2)
        Me.Shapes.Add(shape10)
        Me.Shapes.Add(Multiply7)
        Me.Shapes.Add(Const13)
        Me.Shapes.Add(Multiply8)
        Me.Shapes.Add(shape11)
        Me.Shapes.Add(Const14)
        Me.Shapes.Add(Multiply9)
        Me.Shapes.Add(shape12)
        Me.Shapes.Add(Multiply10)
        Me.Shapes.Add(Const15)
        Me.Shapes.Add(shape13)
        Me.Shapes.Add(Const16)
        Me.Shapes.Add(shape14)
        Me.Shapes.Add(Multiply11)
        Me.Shapes.Add(Add3)
        Me.Shapes.Add(Const17)
        Me.Shapes.Add(shape15)
        Me.Shapes.Add(Multiply12)
        Me.Shapes.Add(Const18)
        Me.Shapes.Add(shape16)
        Me.Shapes.Add(Multiply13)
        Me.Shapes.Add(Const19)
        Me.Shapes.Add(Multiply14)
        Me.Shapes.Add(shape17)
        Me.Shapes.Add(Power3)
        Me.Shapes.Add(Const20)
        Me.Shapes.Add(Multiply15)
        Me.Shapes.Add(shape18)
        Me.Shapes.Add(Const21)
        Me.Shapes.Add(Multiply16)
        Me.Shapes.Add(Const22)
        Me.Shapes.Add(shape19)
        Me.Shapes.Add(Multiply17)
        Me.Shapes.Add(Const23)
        Me.Shapes.Add(shape20)
        Me.Shapes.Add(Power4)
        Me.Shapes.Add(Const24)
        Me.Shapes.Add(shape21)
        Me.Shapes.Add(Multiply18)
        Me.Shapes.Add(Const25)
        Me.Shapes.Add(Const26)
        Me.Shapes.Add(Multiply19)
        Me.Shapes.Add(Add4)
        Me.Shapes.Add(shape22)
        Me.Shapes.Add(Power5)
        Me.Shapes.Add(Const27)
        Me.Shapes.Add(Multiply20)
        Me.Shapes.Add(shape23)
        Me.Shapes.Add(Const28)
        Me.Shapes.Add(Multiply21)
        Me.Shapes.Add(Const29)
        Me.Shapes.Add(shape24)
        Me.Shapes.Add(Multiply22)
        Me.Shapes.Add(Const30)
        Me.Shapes.Add(Power6)
        Me.Shapes.Add(shape25)
        Me.Shapes.Add(Multiply23)
        Me.Shapes.Add(Const31)
        Me.Shapes.Add(Const32)
        Me.Shapes.Add(shape26)
        Me.Shapes.Add(Multiply24)
        Me.Shapes.Add(Power7)
        Me.Shapes.Add(Const33)
        Me.Shapes.Add(shape27)
        Me.Shapes.Add(Const34)
        Me.Shapes.Add(Const35)
        Me.Shapes.Add(Multiply25)
        Me.Shapes.Add(shape28)
        Me.Shapes.Add(Multiply26)
        Me.Shapes.Add(Const36)
        Me.Shapes.Add(Add5)
        Me.Shapes.Add(Multiply27)
        Me.Shapes.Add(Multiply28)
        Me.Shapes.Add(Multiply29)
        Me.Shapes.Add(Multiply30)
        Me.Shapes.Add(Multiply31)
        Me.Shapes.Add(Multiply32)
        Me.Shapes.Add(Add6)
        Me.Shapes.Add(Multiply33)
        Me.Shapes.Add(Multiply34)
        Me.Shapes.Add(Multiply35)
        Me.Shapes.Add(Multiply36)
        Me.Shapes.Add(Multiply37)
        Me.Shapes.Add(Multiply38)
        Me.Shapes.Add(Multiply39)
        Me.Shapes.Add(Add7)
        Me.Shapes.Add(Multiply40)
        Me.Shapes.Add(Multiply41)
        Me.Shapes.Add(Multiply42)
        Me.Shapes.Add(Divide2)
        Me.Shapes.Add(Multiply43)
        Me.Shapes.Add(Multiply44)
        Me.Shapes.Add(Const37)
        Me.Shapes.Add(Multiply45)
        Me.Shapes.Add(Multiplexer)
        Me.Shapes.Add(LessThan)
        ' Const38 is the last shape added, which matches its place as the lowest block on the
        ' page.
        Me.Shapes.Add(Const38)

        ' Divide1.Input1 gets velocity pressure (linked below) and Input2 gets 248.84, so the root
        ' sees VP/248.84.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Divide1.OutputPorts("Output"), SquareRoot1.InputPorts("Input"))
        ' Const1 is wired to Input2, which makes it the divisor. VP arrives on Input1 in a link
        ' near the end of this list.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const1.OutputPorts("Output"), Divide1.InputPorts("Input2"))
        ' This is the first of nine links out of SquareRoot1. They go to Multiply1, Power1, Power2
        ' and the six products that add an s factor to a damper term: Multiply6, 12, 19, 26, 39
        ' and 31.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply1.InputPorts("Input2"))
        ' The s^2 and s^3 terms are built from s itself, not from the raw pressure ratio.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Power1.InputPorts("Input"))
        ' Power2 takes s directly, not Power1's s^2, so s^3 depends only on SquareRoot1 and
        ' Const11.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Power2.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply6.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply12.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply19.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply26.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply39.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts("Output"), Multiply31.InputPorts("Input2"))
        ' Because Const2 holds Add1.Input1, Add1 is the only adder whose Input1 is not another
        ' adder's output.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const2.OutputPorts("Output"), Add1.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply1.OutputPorts("Output"), Add1.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const3.OutputPorts("Output"), Multiply1.InputPorts("Input1"))
        ' At s = 1 the total passed here is about 103.296 whatever the damper position, because no
        ' D term has been added yet.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add1.OutputPorts("Output"), Add2.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const4.OutputPorts("Output"), Multiply2.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply2.OutputPorts("Output"), Add1.InputPorts("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const5.OutputPorts("Output"), Multiply3.InputPorts("Input1"))
        ' Const6 goes to Input2 of Multiply4, whose Input1 is damper position, giving −5.800554·D.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const6.OutputPorts("Output"), Multiply4.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply3.OutputPorts("Output"), Add1.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add2.OutputPorts("Output"), Add3.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const7.OutputPorts("Output"), Multiply5.InputPorts("Input2"))
        ' Power1 (s^2) fans out to Multiply2, 8, 14, 21, 28, 42 and 35, one for each damper power
        ' 0 to 6, in that order.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply2.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply8.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply14.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply21.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply28.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply42.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power1.OutputPorts("Output"), Multiply35.InputPorts("Input2"))
        ' Across Add2..Add7 the ports follow one rule: Input1 takes the running total, Input2 the
        ' term with no s, Input3 the s term, Input4 the s^2 term and Input5 the s^3 term.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply4.OutputPorts("Output"), Add2.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const8.OutputPorts("Output"), Multiply7.InputPorts("Input2"))
        ' Const9 fixes Power1 at s^2, and Const11 does the same for Power2 three links below.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const9.OutputPorts("Output"), Power1.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply5.OutputPorts("Output"), Add2.InputPorts("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const10.OutputPorts("Output"), Multiply9.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const11.OutputPorts("Output"), Power2.InputPorts("Exponent"))
        ' Multiply6 forms D·s, and Multiply5 applies Const7 to it.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply6.OutputPorts("Output"), Multiply5.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const12.OutputPorts("Output"), Multiply11.InputPorts("Input1"))
        ' Power2 (s^3) fans out to Multiply3, 10, 16, 23, 32, 44 and 38, one for each damper power
        ' 0 to 6, in that order.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply3.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply10.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply16.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply23.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply32.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply44.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power2.OutputPorts("Output"), Multiply38.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply7.OutputPorts("Output"), Add2.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const13.OutputPorts("Output"), Multiply13.InputPorts("Input1"))
        ' Multiply8's D·s^2 becomes Multiply7's Input1, with Const8 on Input2.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply8.OutputPorts("Output"), Multiply7.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const14.OutputPorts("Output"), Multiply15.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply9.OutputPorts("Output"), Add2.InputPorts("Input5"))
        ' Multiply10's D·s^3 becomes Multiply9's Input1, with Const10 on Input2.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply10.OutputPorts("Output"), Multiply9.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const15.OutputPorts("Output"), Multiply17.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const16.OutputPorts("Output"), Multiply18.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply11.OutputPorts("Output"), Add3.InputPorts("Input2"))
        ' Add3's total, covering the D^0 to D^2 rows, moves to Add4.Input1. At D = 10 and s = 1
        ' this partial sum is about 161.85.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add3.OutputPorts("Output"), Add4.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const17.OutputPorts("Output"), Multiply20.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply12.OutputPorts("Output"), Add3.InputPorts("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const18.OutputPorts("Output"), Multiply22.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply13.OutputPorts("Output"), Multiply12.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const19.OutputPorts("Output"), Multiply24.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply14.OutputPorts("Output"), Add3.InputPorts("Input4"))
        ' Power3 (D^2) feeds Multiply11, 13, 15 and 17, one for each power of s. The other four D
        ' powers each feed their own four products in the same way.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power3.OutputPorts("Output"), Multiply11.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power3.OutputPorts("Output"), Multiply13.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power3.OutputPorts("Output"), Multiply15.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power3.OutputPorts("Output"), Multiply17.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const20.OutputPorts("Output"), Multiply25.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply15.OutputPorts("Output"), Multiply14.InputPorts("Input1"))
        ' Const21 is the exponent for Power3, so Power3 gives D^2.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const21.OutputPorts("Output"), Power3.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply16.OutputPorts("Output"), Add3.InputPorts("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const22.OutputPorts("Output"), Multiply27.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply17.OutputPorts("Output"), Multiply16.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const23.OutputPorts("Output"), Multiply29.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power4.OutputPorts("Output"), Multiply18.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power4.OutputPorts("Output"), Multiply20.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power4.OutputPorts("Output"), Multiply22.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power4.OutputPorts("Output"), Multiply24.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const24.OutputPorts("Output"), Multiply33.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply18.OutputPorts("Output"), Add4.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const25.OutputPorts("Output"), Power4.InputPorts("Exponent"))
        ' The D^5 row goes through Multiply37 into Add7.Input2, not into Add6.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const26.OutputPorts("Output"), Multiply37.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply19.OutputPorts("Output"), Add4.InputPorts("Input3"))
        ' Add4's total, covering the D^0 to D^3 rows, moves to Add5.Input1. At D = 10 and s = 1 it
        ' is about 4.40, because the D^3 row's −157.45 nearly cancels the running 161.85.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add4.OutputPorts("Output"), Add5.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power5.OutputPorts("Output"), Multiply25.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power5.OutputPorts("Output"), Multiply27.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power5.OutputPorts("Output"), Multiply29.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power5.OutputPorts("Output"), Multiply33.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const27.OutputPorts("Output"), Multiply41.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply20.OutputPorts("Output"), Multiply19.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const28.OutputPorts("Output"), Power5.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply21.OutputPorts("Output"), Add4.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const29.OutputPorts("Output"), Multiply43.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply22.OutputPorts("Output"), Multiply21.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const30.OutputPorts("Output"), Multiply45.InputPorts("Input1"))
        ' Power6's four products all land in Add7, after Add6 has summed the D^6 row.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power6.OutputPorts("Output"), Multiply37.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power6.OutputPorts("Output"), Multiply41.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power6.OutputPorts("Output"), Multiply43.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power6.OutputPorts("Output"), Multiply45.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply23.OutputPorts("Output"), Add4.InputPorts("Input5"))
        ' The D^6 constant-in-s term, Const31·D^6, enters Add6.Input2.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const31.OutputPorts("Output"), Multiply30.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const32.OutputPorts("Output"), Power6.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply24.OutputPorts("Output"), Multiply23.InputPorts("Input1"))
        ' Power7's four products all land in Add6, whose total then becomes Add7.Input1.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power7.OutputPorts("Output"), Multiply30.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power7.OutputPorts("Output"), Multiply36.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power7.OutputPorts("Output"), Multiply40.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Power7.OutputPorts("Output"), Multiply34.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const33.OutputPorts("Output"), Multiply34.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const34.OutputPorts("Output"), Power7.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const35.OutputPorts("Output"), Multiply36.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply25.OutputPorts("Output"), Add5.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply26.OutputPorts("Output"), Add5.InputPorts("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const36.OutputPorts("Output"), Multiply40.InputPorts("Input1"))
        ' Add5 to Add6 to Add7 is the tail of the summation chain, and each stage passes its total
        ' on Input1.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add5.OutputPorts("Output"), Add6.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply27.OutputPorts("Output"), Multiply26.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply28.OutputPorts("Output"), Add5.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply29.OutputPorts("Output"), Multiply28.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply30.OutputPorts("Output"), Add6.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply31.OutputPorts("Output"), Add6.InputPorts("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply32.OutputPorts("Output"), Add5.InputPorts("Input5"))
        ' Add6's total, covering rows D^0 to D^4 plus D^6, goes to Add7.Input1. At D = 10 and s =
        ' 1 it is about 35.45.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add6.OutputPorts("Output"), Add7.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply33.OutputPorts("Output"), Multiply32.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply34.OutputPorts("Output"), Multiply31.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply35.OutputPorts("Output"), Add6.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply36.OutputPorts("Output"), Multiply35.InputPorts("Input1"))
        ' Multiply37, which is Const26·D^5, fills Add7.Input2. With Add7's other D^5 terms, the
        ' fit at D = 10 and s = 1 comes to about 32.70, so the output is about 15.43 when Const38
        ' is not above 32.70.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply37.OutputPorts("Output"), Add7.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply38.OutputPorts("Output"), Add6.InputPorts("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply39.OutputPorts("Output"), Add7.InputPorts("Input3"))
        ' The finished fit goes both to the comparison and to the multiplexer's Input0. The fit is
        ' compared and passed unchanged, with no rounding.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add7.OutputPorts("Output"), LessThan.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add7.OutputPorts("Output"), Multiplexer.InputPorts("Input0"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply40.OutputPorts("Output"), Multiply38.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply41.OutputPorts("Output"), Multiply39.InputPorts("Input1"))
        ' Multiply42 is the D^5·s^2 term, and it fills Add7.Input4.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply42.OutputPorts("Output"), Add7.InputPorts("Input4"))
        ' Divide2 is the only source of the exported output.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Divide2.OutputPorts("Output"), Me.OutputPorts("Airflow Calculation"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply43.OutputPorts("Output"), Multiply42.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply44.OutputPorts("Output"), Add7.InputPorts("Input5"))
        ' Const37 is the divisor on Divide2.Input2, so the exported value is the floored fit times
        ' 1/2.11888, which is about 0.4719.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const37.OutputPorts("Output"), Divide2.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply45.OutputPorts("Output"), Multiply44.InputPorts("Input1"))
        ' The multiplexer's output is the dividend, so when Const38 is selected it is divided too.
        ' For example, a Const38 of 21.1888 gives an exported 10.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiplexer.OutputPorts("Output"), Divide2.InputPorts("Input1"))
        ' The LessThan flag drives Select, so the floor depends on this link.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(LessThan.OutputPorts("Output"), Multiplexer.InputPorts("Select"))
        ' The same Const38 output feeds both the threshold and the substitute.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const38.OutputPorts("Output"), LessThan.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Const38.OutputPorts("Output"), Multiplexer.InputPorts("Input1"))
        ' Velocity pressure arrives on Divide1.Input1 as the dividend. With VP 0, s is 0 and only
        ' the seven s^0 terms remain (Const2, 6, 12, 16, 20, 26 and 31). At D = 10 they sum to
        ' about −2.367, so LessThan is true for any Const38 above that.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Velocity Pressure"), Divide1.InputPorts("Input1"))
        ' Only the D^1 row takes raw damper position. Higher rows take it through Power3..Power7.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Multiply4.InputPorts("Input1"))
        ' Multiply6, 8 and 10 each multiply raw D by s, s^2 or s^3 before the D^1 coefficient is
        ' applied in Multiply5, 7 or 9.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Multiply6.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Multiply8.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Multiply10.InputPorts("Input1"))
        ' Power3..Power7 each take raw D, and their exponents come from Const21, 25, 28, 32 and
        ' 34, which are linked earlier in the list.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Power3.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Power7.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Power6.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Power4.InputPorts("Input"))
        ' With D = 0, every Power3..Power7 output and every D^1 product is zero, so the output
        ' follows VP through the D^0 row alone. With D = 1, every power of D is 1, and the fit is
        ' the sum of all 28 coefficients weighted only by s.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), Power5.InputPorts("Input"))
    End Sub

End Class
