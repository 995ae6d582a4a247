' Evaluates a fixed two-variable polynomial inside a composite block, turning the two exported
' inputs into one exported output. The velocity pressure goes through SquareRoot1 to give S, and
' Power blocks raise S to 2 and 3 and the damper position D to 2 through 6. Each of the 28
' coefficient constants is multiplied by exactly one product D^i·S^j, with i from 0 to 6 and j
' from 0 to 3, and seven Add blocks chain those terms into a single sum. LessThan1 and
' Multiplexer1 then choose between that sum and Constant46 for the output. CreateBlocks does all
' the wiring in four passes: it declares the shapes, sets their values and bounds, adds them to
' Shapes and links their ports by name.
Partial Public Class SACV12RDPTIMP
    Inherits Distech.Gpl.Model.Shapes.Blocks.CompositeBlock

    ''' <summary>
    ''' Every link below looks ports up by string, so three sets of names must match exactly: the
    ''' exported names passed to CreateExportedInput and CreateExportedOutput, and the block port
    ''' names "Input", "Input1" to "Input5", "Exponent", "Select", "Input0" and "Output". A shape is
    ''' usable in the link pass only because it was declared, placed and added earlier in this
    ''' method. A new term follows the same four steps.
    ''' </summary>
    Sub CreateBlocks()
        ' The page is 1100 by 1700 units. The lowest shape, Constant46, starts at y 1680 and is 12
        ' high, so it ends at 1692, just inside the page height.
        Me.PageSize = New System.Drawing.Size(1100, 1700)

        ' SquareRoot1 produces S = sqrt(velocity pressure). Every S^1 factor in the polynomial
        ' comes straight from this block. The S^2 and S^3 factors come from Exponent4 and
        ' Exponent5, which raise S again.
        Dim SquareRoot1 As New Distech.Gpl.Model.Shapes.Blocks.SquareRoot
        Dim Label1 As New Distech.Gpl.Model.Shapes.TextShape
        ' The constants placed at x 12 hold the 28 polynomial coefficients. Those placed at x 132
        ' to 156 hold the whole-number exponents 2 to 6 that drive the Power blocks.
        Dim Constant1 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label2 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply1 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant2 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label3 As New Distech.Gpl.Model.Shapes.TextShape
        ' Add1 starts the running sum with the four terms that have no damper factor: coefficients
        ' 1 to 4 times S^0, S^1, S^2 and S^3.
        Dim Add1 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim Constant3 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label4 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply8 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant11 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label5 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Constant13 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Multiply10 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Add3 takes Add1's total on Input1 and adds the four D^1 terms, coefficients 5 to 8, on
        ' Input2 to Input5.
        Dim Add3 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim Label6 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Constant14 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Exponent4 raises S to the power 2 taken from Constant15. It is the single S^2 source,
        ' shared by one term in each damper-power group.
        Dim Exponent4 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim Label7 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply20 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant18 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Constant15 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label8 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply21 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant19 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Constant21 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label9 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply22 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant20 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Exponent5 raises S to the power 3 taken from Constant21. It is the single S^3 source,
        ' shared by one term in each damper-power group.
        Dim Exponent5 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim Label10 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply23 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant22 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Multiply24 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Label11 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Constant23 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Multiply25 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Label12 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply26 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant24 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label13 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Constant25 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label14 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply27 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Add5 takes Add3's total and adds the four D^2 terms, coefficients 9 to 12.
        Dim Add5 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim Constant26 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label15 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply28 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant27 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label16 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply29 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant28 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Multiply30 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Label17 As New Distech.Gpl.Model.Shapes.TextShape
        ' Exponent6 gives D^2, with the damper position as base and Constant30 as power. It feeds
        ' the four terms summed in Add5.
        Dim Exponent6 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim Constant29 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Multiply31 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Label18 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Constant30 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Multiply32 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant31 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label19 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply33 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant32 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label20 As New Distech.Gpl.Model.Shapes.TextShape
        ' Exponent7 gives D^3 from Constant34 and feeds coefficients 13 to 16, which are summed in
        ' Add6.
        Dim Exponent7 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim Constant33 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label21 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply34 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant34 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Constant35 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Multiply36 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Add6 takes Add5's total and adds the four D^3 terms, coefficients 13 to 16.
        Dim Add6 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim Label22 As New Distech.Gpl.Model.Shapes.TextShape
        ' Exponent8 gives D^4 from Constant37 and feeds coefficients 17 to 20, which are summed in
        ' Add8.
        Dim Exponent8 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim Constant36 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Multiply37 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Label23 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Constant37 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Multiply38 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant38 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label24 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply39 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant39 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Exponent9 gives D^5 from Constant41 and feeds coefficients 21 to 24, which are summed in
        ' Add7.
        Dim Exponent9 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim Label25 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply40 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant40 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Constant41 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label26 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply41 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Exponent10 gives D^6 from Constant43 and feeds coefficients 25 to 28, which are summed
        ' in Add9.
        Dim Exponent10 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim Constant42 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Label27 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Constant43 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Constant44 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Multiply42 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Label28 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Multiply43 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Constant45 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Add8 takes Add6's total and adds the four D^4 terms, coefficients 17 to 20.
        Dim Add8 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim Multiply49 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply47 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply54 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply44 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply45 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply46 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Add9 takes Add8's total and adds the four D^6 terms, coefficients 25 to 28. The D^6
        ' group therefore enters the chain before the D^5 group.
        Dim Add9 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim Multiply51 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply53 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply48 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply56 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply57 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply55 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply50 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Add7 is the last adder. It takes Add9's total and adds the four D^5 terms, coefficients
        ' 21 to 24, so its output is the complete 28-term polynomial.
        Dim Add7 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim Multiply6 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply11 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply5 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply7 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply2 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim Multiply3 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Multiplexer1 picks the exported output. Input0 carries the polynomial sum from Add7,
        ' Input1 carries Constant46, and LessThan1 drives Select.
        Dim Multiplexer1 As New Distech.Gpl.Model.Shapes.Blocks.Multiplexer
        ' LessThan1 compares the polynomial sum on Input1 with Constant46 on Input2. Its result is
        ' used only as Multiplexer1's selector.
        Dim LessThan1 As New Distech.Gpl.Model.Shapes.Blocks.LessThan
        ' No SingleValue is assigned to Constant46 anywhere in this method. Its one output serves
        ' as both the comparison threshold and the alternative multiplexer input, so changing it
        ' moves both roles at once.
        Dim Constant46 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric

        ' These exported ports form the composite block's interface. The link pass fetches them by
        ' these exact strings through Me.InputPorts.Item and Me.OutputPorts.Item, so renaming a
        ' port means changing those lookups as well.
        Me.CreateExportedInput("Velocity Pressure", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New System.Drawing.Point(60, 12))
        ' The damper position is the polynomial's D. The link pass sends it to nine places:
        ' Multiply20, 22, 24 and 26 directly, and the base of each of Exponent6 to Exponent10.
        Me.CreateExportedInput("Damper Position", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New System.Drawing.Point(60, 36))
        ' Multiplexer1 is the only block linked to this output, so the exported value is always
        ' one of its two data inputs.
        Me.CreateExportedOutput("Airflow Calculation", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New System.Drawing.Point(996, 1380))

        ' Bounds are System.Drawing rectangles given as x, y, width and height, placing each shape
        ' on the page. The data path comes only from the CreateLink calls further down.
        SquareRoot1.Bounds = New System.Drawing.Rectangle(576, 84, 96, 48)
        Label1.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        ' The numbered labels are passive text with no ports. Their numbers 1 to 28 run down the
        ' left column in the same order as the 28 coefficients, from Constant1 at the top to
        ' Constant45 at the bottom. Each label is named after its number.
        Label1.Text = "1"
        Label1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label1.BorderVisible = True
        Label1.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label1.Bounds = New System.Drawing.Rectangle(12, 120, 48, 26)
        ' Coefficient 1 is the constant term. It goes straight into Add1.Input1 with no
        ' multiplier, so it alone is the sum when both S and D are zero.
        Constant1.SingleValue = -8.451221F
        Constant1.Bounds = New System.Drawing.Rectangle(12, 144, 96, 12)
        Label2.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label2.Text = "2"
        Label2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label2.BorderVisible = True
        Label2.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label2.Bounds = New System.Drawing.Rectangle(12, 156, 48, 26)
        Multiply1.Bounds = New System.Drawing.Rectangle(444, 168, 96, 60)
        ' Coefficient 2 is multiplied by S in Multiply1 and enters Add1 on Input2.
        Constant2.SingleValue = 126.3723F
        Constant2.Bounds = New System.Drawing.Rectangle(12, 180, 96, 12)
        Label3.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label3.Text = "3"
        Label3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label3.BorderVisible = True
        Label3.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label3.Bounds = New System.Drawing.Rectangle(12, 192, 48, 26)
        Add1.Bounds = New System.Drawing.Rectangle(648, 204, 96, 84)
        ' Coefficient 3 is multiplied by S^2 from Exponent4 in Multiply8 and enters Add1 on
        ' Input3.
        Constant3.SingleValue = -300.8087F
        Constant3.Bounds = New System.Drawing.Rectangle(12, 216, 96, 12)
        Label4.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label4.Text = "4"
        Label4.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label4.BorderVisible = True
        Label4.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label4.Bounds = New System.Drawing.Rectangle(12, 228, 48, 26)
        Multiply8.Bounds = New System.Drawing.Rectangle(444, 228, 96, 60)
        ' Coefficient 4 is multiplied by S^3 from Exponent5 in Multiply10 and enters Add1 on
        ' Input4, the last input Add1 uses.
        Constant11.SingleValue = 160.1856F
        Constant11.Bounds = New System.Drawing.Rectangle(12, 252, 96, 12)
        Label5.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label5.Text = "5"
        Label5.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label5.BorderVisible = True
        Label5.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label5.Bounds = New System.Drawing.Rectangle(12, 264, 48, 26)
        ' Coefficient 5 is the D^1·S^0 term. Multiply20 multiplies it by the raw damper position
        ' and feeds Add3.Input2.
        Constant13.SingleValue = 6.209862F
        Constant13.Bounds = New System.Drawing.Rectangle(12, 288, 96, 12)
        Multiply10.Bounds = New System.Drawing.Rectangle(444, 288, 96, 60)
        Add3.Bounds = New System.Drawing.Rectangle(780, 288, 96, 96)
        Label6.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label6.Text = "6"
        Label6.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label6.BorderVisible = True
        Label6.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label6.Bounds = New System.Drawing.Rectangle(12, 300, 48, 26)
        ' Coefficient 6 is the D·S term. In this group Multiply22 forms D·S first and Multiply21
        ' then applies the coefficient, before the result reaches Add3.Input3.
        Constant14.SingleValue = -58.76953F
        Constant14.Bounds = New System.Drawing.Rectangle(12, 324, 96, 12)
        Exponent4.Bounds = New System.Drawing.Rectangle(252, 324, 108, 60)
        Label7.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label7.Text = "7"
        Label7.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label7.BorderVisible = True
        Label7.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label7.Bounds = New System.Drawing.Rectangle(12, 336, 48, 26)
        Multiply20.Bounds = New System.Drawing.Rectangle(444, 348, 96, 60)
        ' Coefficient 7 is the D·S^2 term. Multiply24 forms D·S^2, and Multiply23 applies the
        ' coefficient and feeds Add3.Input4.
        Constant18.SingleValue = 147.9796F
        Constant18.Bounds = New System.Drawing.Rectangle(12, 360, 96, 12)
        ' This is the power for Exponent4, which turns S into S^2. For a non-negative pressure
        ' that reproduces the pressure itself: a pressure of 4 gives S 2 and S^2 4.
        Constant15.SingleValue = 2.0F
        Constant15.Bounds = New System.Drawing.Rectangle(132, 360, 96, 12)
        Label8.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label8.Text = "8"
        Label8.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label8.BorderVisible = True
        Label8.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label8.Bounds = New System.Drawing.Rectangle(12, 372, 48, 26)
        Multiply21.Bounds = New System.Drawing.Rectangle(600, 384, 96, 60)
        ' Coefficient 8 is the D·S^3 term. Multiply26 forms D·S^3, and Multiply25 applies the
        ' coefficient and feeds Add3.Input5.
        Constant19.SingleValue = -77.83308F
        Constant19.Bounds = New System.Drawing.Rectangle(12, 396, 96, 12)
        ' This is the power for Exponent5, which turns S into S^3. A pressure of 4 gives S 2 and
        ' S^3 8.
        Constant21.SingleValue = 3.0F
        Constant21.Bounds = New System.Drawing.Rectangle(132, 396, 96, 12)
        Label9.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label9.Text = "9"
        Label9.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label9.BorderVisible = True
        Label9.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label9.Bounds = New System.Drawing.Rectangle(12, 408, 48, 26)
        Multiply22.Bounds = New System.Drawing.Rectangle(444, 408, 96, 60)
        ' Coefficient 9 is the D^2·S^0 term. Multiply27 multiplies it by D^2 from Exponent6 and
        ' feeds Add5.Input2.
        Constant20.SingleValue = -0.7422762F
        Constant20.Bounds = New System.Drawing.Rectangle(12, 432, 96, 12)
        Exponent5.Bounds = New System.Drawing.Rectangle(240, 432, 108, 60)
        Label10.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label10.Text = "10"
        Label10.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label10.BorderVisible = True
        Label10.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label10.Bounds = New System.Drawing.Rectangle(12, 444, 48, 26)
        Multiply23.Bounds = New System.Drawing.Rectangle(600, 444, 96, 60)
        ' Coefficient 10 is the D^2·S term. From this group on, the coefficient is multiplied by
        ' the damper power first, here in Multiply29, and then by S in Multiply28, which feeds
        ' Add5.Input3.
        Constant22.SingleValue = 6.822975F
        Constant22.Bounds = New System.Drawing.Rectangle(12, 468, 96, 12)
        Multiply24.Bounds = New System.Drawing.Rectangle(444, 468, 96, 60)
        Label11.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label11.Text = "11"
        Label11.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label11.BorderVisible = True
        Label11.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label11.Bounds = New System.Drawing.Rectangle(12, 480, 48, 26)
        ' Coefficient 11 is the D^2·S^2 term. Multiply31 gives the coefficient times D^2, and
        ' Multiply30 multiplies that by S^2 and feeds Add5.Input4.
        Constant23.SingleValue = -15.94064F
        Constant23.Bounds = New System.Drawing.Rectangle(12, 504, 96, 12)
        Multiply25.Bounds = New System.Drawing.Rectangle(600, 504, 96, 60)
        Label12.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label12.Text = "12"
        Label12.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label12.BorderVisible = True
        Label12.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label12.Bounds = New System.Drawing.Rectangle(12, 516, 48, 26)
        Multiply26.Bounds = New System.Drawing.Rectangle(444, 528, 96, 60)
        ' Coefficient 12 is the D^2·S^3 term. Multiply33 gives the coefficient times D^2, and
        ' Multiply32 multiplies that by S^3 and feeds Add5.Input5.
        Constant24.SingleValue = 8.256169F
        Constant24.Bounds = New System.Drawing.Rectangle(12, 540, 96, 12)
        Label13.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label13.Text = "13"
        Label13.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label13.BorderVisible = True
        Label13.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label13.Bounds = New System.Drawing.Rectangle(12, 552, 48, 26)
        ' Coefficient 13 is the D^3·S^0 term. Multiply34 multiplies it by D^3 from Exponent7 and
        ' feeds Add6.Input2.
        Constant25.SingleValue = 0.03299104F
        Constant25.Bounds = New System.Drawing.Rectangle(12, 576, 96, 12)
        Label14.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label14.Text = "14"
        Label14.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label14.BorderVisible = True
        Label14.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label14.Bounds = New System.Drawing.Rectangle(12, 588, 48, 26)
        Multiply27.Bounds = New System.Drawing.Rectangle(444, 600, 96, 60)
        Add5.Bounds = New System.Drawing.Rectangle(756, 600, 96, 96)
        ' Coefficient 14 is the D^3·S term. Multiply37 gives the coefficient times D^3, and
        ' Multiply36 multiplies that by S and feeds Add6.Input3.
        Constant26.SingleValue = -0.2833009F
        Constant26.Bounds = New System.Drawing.Rectangle(12, 612, 96, 12)
        Label15.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label15.Text = "15"
        Label15.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label15.BorderVisible = True
        Label15.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label15.Bounds = New System.Drawing.Rectangle(12, 624, 48, 26)
        Multiply28.Bounds = New System.Drawing.Rectangle(600, 624, 96, 60)
        ' Coefficient 15 is the D^3·S^2 term. Multiply39 gives the coefficient times D^3, and
        ' Multiply38 multiplies that by S^2 and feeds Add6.Input4.
        Constant27.SingleValue = 0.6558998F
        Constant27.Bounds = New System.Drawing.Rectangle(12, 648, 96, 12)
        Label16.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label16.Text = "16"
        Label16.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label16.BorderVisible = True
        Label16.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label16.Bounds = New System.Drawing.Rectangle(12, 660, 48, 26)
        Multiply29.Bounds = New System.Drawing.Rectangle(444, 660, 96, 60)
        ' Coefficient 16 is the D^3·S^3 term. Multiply41 gives the coefficient times D^3, and
        ' Multiply40 multiplies that by S^3 and feeds Add6.Input5.
        Constant28.SingleValue = -0.3338391F
        Constant28.Bounds = New System.Drawing.Rectangle(12, 684, 96, 12)
        Multiply30.Bounds = New System.Drawing.Rectangle(600, 684, 96, 60)
        Label17.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label17.Text = "17"
        Label17.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label17.BorderVisible = True
        Label17.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label17.Bounds = New System.Drawing.Rectangle(12, 696, 48, 26)
        Exponent6.Bounds = New System.Drawing.Rectangle(252, 696, 108, 60)
        ' Coefficient 17 is the D^4·S^0 term. Multiply42 multiplies it by D^4 from Exponent8 and
        ' feeds Add8.Input2.
        Constant29.SingleValue = -0.000657564F
        Constant29.Bounds = New System.Drawing.Rectangle(12, 720, 96, 12)
        Multiply31.Bounds = New System.Drawing.Rectangle(444, 720, 96, 60)
        Label18.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label18.Text = "18"
        Label18.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label18.BorderVisible = True
        Label18.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label18.Bounds = New System.Drawing.Rectangle(12, 732, 48, 26)
        ' This is the power for Exponent6, which squares the damper position: a D of 3 gives 9.
        Constant30.SingleValue = 2.0F
        Constant30.Bounds = New System.Drawing.Rectangle(132, 732, 96, 12)
        Multiply32.Bounds = New System.Drawing.Rectangle(600, 744, 96, 60)
        ' Coefficient 18 is the D^4·S term. Multiply49 gives the coefficient times D^4, and
        ' Multiply43 multiplies that by S and feeds Add8.Input3.
        Constant31.SingleValue = 0.005515734F
        Constant31.Bounds = New System.Drawing.Rectangle(12, 756, 96, 12)
        Label19.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label19.Text = "19"
        Label19.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label19.BorderVisible = True
        Label19.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label19.Bounds = New System.Drawing.Rectangle(12, 768, 48, 26)
        Multiply33.Bounds = New System.Drawing.Rectangle(444, 780, 96, 60)
        ' Coefficient 19 is the D^4·S^2 term. Multiply54 gives the coefficient times D^4, and
        ' Multiply47 multiplies that by S^2 and feeds Add8.Input4.
        Constant32.SingleValue = -0.01215476F
        Constant32.Bounds = New System.Drawing.Rectangle(12, 792, 96, 12)
        Label20.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label20.Text = "20"
        Label20.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label20.BorderVisible = True
        Label20.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label20.Bounds = New System.Drawing.Rectangle(12, 804, 48, 26)
        Exponent7.Bounds = New System.Drawing.Rectangle(264, 816, 108, 60)
        ' Coefficient 20 is the D^4·S^3 term. Multiply51 gives the coefficient times D^4, and
        ' Multiply46 multiplies that by S^3 and feeds Add8.Input5.
        Constant33.SingleValue = 0.006063054F
        Constant33.Bounds = New System.Drawing.Rectangle(12, 828, 96, 12)
        Label21.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label21.Text = "21"
        Label21.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label21.BorderVisible = True
        Label21.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label21.Bounds = New System.Drawing.Rectangle(12, 840, 48, 26)
        Multiply34.Bounds = New System.Drawing.Rectangle(444, 840, 96, 60)
        ' This is the power for Exponent7, which cubes the damper position.
        Constant34.SingleValue = 3.0F
        Constant34.Bounds = New System.Drawing.Rectangle(144, 852, 96, 12)
        ' Coefficient 21 is the D^5·S^0 term. Multiply57 multiplies it by D^5 from Exponent9 and
        ' feeds Add7.Input2, in the last adder rather than in Add9.
        Constant35.SingleValue = 5.925604E-06F
        Constant35.Bounds = New System.Drawing.Rectangle(12, 864, 96, 12)
        Multiply36.Bounds = New System.Drawing.Rectangle(600, 864, 96, 60)
        Add6.Bounds = New System.Drawing.Rectangle(756, 864, 96, 96)
        Label22.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label22.Text = "22"
        Label22.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label22.BorderVisible = True
        Label22.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label22.Bounds = New System.Drawing.Rectangle(12, 876, 48, 26)
        Exponent8.Bounds = New System.Drawing.Rectangle(264, 876, 108, 60)
        ' Coefficient 22 is the D^5·S term. Multiply11 gives the coefficient times D^5, and
        ' Multiply50 multiplies that by S and feeds Add7.Input3.
        Constant36.SingleValue = -4.81263E-05F
        Constant36.Bounds = New System.Drawing.Rectangle(12, 900, 96, 12)
        Multiply37.Bounds = New System.Drawing.Rectangle(444, 900, 96, 60)
        Label23.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label23.Text = "23"
        Label23.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label23.BorderVisible = True
        Label23.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label23.Bounds = New System.Drawing.Rectangle(12, 912, 48, 26)
        ' This is the power for Exponent8, which raises the damper position to the fourth power.
        Constant37.SingleValue = 4.0F
        Constant37.Bounds = New System.Drawing.Rectangle(156, 912, 96, 12)
        Multiply38.Bounds = New System.Drawing.Rectangle(600, 924, 96, 60)
        ' Coefficient 23 is the D^5·S^2 term. Multiply7 gives the coefficient times D^5, and
        ' Multiply5 multiplies that by S^2 and feeds Add7.Input4.
        Constant38.SingleValue = 0.0001016445F
        Constant38.Bounds = New System.Drawing.Rectangle(12, 936, 96, 12)
        Label24.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label24.Text = "24"
        Label24.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label24.BorderVisible = True
        Label24.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label24.Bounds = New System.Drawing.Rectangle(12, 948, 48, 26)
        Multiply39.Bounds = New System.Drawing.Rectangle(444, 960, 96, 60)
        ' Coefficient 24 is the D^5·S^3 term. Multiply3 gives the coefficient times D^5, and
        ' Multiply2 multiplies that by S^3 and feeds Add7.Input5.
        Constant39.SingleValue = -4.955569E-05F
        Constant39.Bounds = New System.Drawing.Rectangle(12, 972, 96, 12)
        Exponent9.Bounds = New System.Drawing.Rectangle(276, 972, 108, 60)
        Label25.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label25.Text = "25"
        Label25.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label25.BorderVisible = True
        Label25.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label25.Bounds = New System.Drawing.Rectangle(12, 984, 48, 26)
        Multiply40.Bounds = New System.Drawing.Rectangle(600, 984, 96, 60)
        ' Coefficient 25 is the D^6·S^0 term, which Multiply44 feeds to Add9.Input2. The higher
        ' damper powers carry the smallest coefficients: at D = 10, D^6 is 1,000,000, so this term
        ' adds -1.948579E-08 × 1,000,000 ≈ -0.0195.
        Constant40.SingleValue = -1.948579E-08F
        Constant40.Bounds = New System.Drawing.Rectangle(12, 1008, 96, 12)
        ' This is the power for Exponent9, which raises the damper position to the fifth power.
        Constant41.SingleValue = 5.0F
        Constant41.Bounds = New System.Drawing.Rectangle(156, 1008, 96, 12)
        Label26.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label26.Text = "26"
        Label26.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label26.BorderVisible = True
        Label26.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label26.Bounds = New System.Drawing.Rectangle(12, 1020, 48, 26)
        Multiply41.Bounds = New System.Drawing.Rectangle(444, 1020, 96, 60)
        Exponent10.Bounds = New System.Drawing.Rectangle(276, 1032, 108, 60)
        ' Coefficient 26 is the D^6·S term. Multiply53 gives the coefficient times D^6, and
        ' Multiply45 multiplies that by S and feeds Add9.Input3.
        Constant42.SingleValue = 1.517061E-07F
        Constant42.Bounds = New System.Drawing.Rectangle(12, 1044, 96, 12)
        Label27.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label27.Text = "27"
        Label27.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label27.BorderVisible = True
        Label27.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label27.Bounds = New System.Drawing.Rectangle(12, 1056, 48, 26)
        ' This is the power for Exponent10, which raises the damper position to the sixth power.
        Constant43.SingleValue = 6.0F
        Constant43.Bounds = New System.Drawing.Rectangle(156, 1068, 96, 12)
        ' Coefficient 27 is the D^6·S^2 term. Multiply56 gives the coefficient times D^6, and
        ' Multiply48 multiplies that by S^2 and feeds Add9.Input4.
        Constant44.SingleValue = -3.097613E-07F
        Constant44.Bounds = New System.Drawing.Rectangle(12, 1080, 96, 12)
        Multiply42.Bounds = New System.Drawing.Rectangle(444, 1080, 96, 60)
        Label28.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Label28.Text = "28"
        Label28.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Label28.BorderVisible = True
        Label28.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
        Label28.Bounds = New System.Drawing.Rectangle(12, 1092, 48, 26)
        Multiply43.Bounds = New System.Drawing.Rectangle(600, 1104, 96, 60)
        ' Coefficient 28 is the D^6·S^3 term. Multiply6 gives the coefficient times D^6, and
        ' Multiply55 multiplies that by S^3 and feeds Add9.Input5. Like every coefficient here, it
        ' is written as a Single literal with the F suffix, so it keeps about seven significant
        ' digits.
        Constant45.SingleValue = 1.470846E-07F
        Constant45.Bounds = New System.Drawing.Rectangle(12, 1116, 96, 12)
        Add8.Bounds = New System.Drawing.Rectangle(780, 1128, 96, 96)
        Multiply49.Bounds = New System.Drawing.Rectangle(444, 1140, 96, 60)
        Multiply47.Bounds = New System.Drawing.Rectangle(600, 1164, 96, 60)
        Multiply54.Bounds = New System.Drawing.Rectangle(444, 1200, 96, 60)
        ' The four blocks at x 36 (Multiply44, 53, 56 and 6) each multiply one of coefficients 25
        ' to 28 by D^6. The three at x 192 (Multiply45, 48 and 55) then apply S, S^2 or S^3 to the
        ' last three of those.
        Multiply44.Bounds = New System.Drawing.Rectangle(36, 1212, 96, 60)
        Multiply45.Bounds = New System.Drawing.Rectangle(192, 1224, 96, 60)
        Multiply46.Bounds = New System.Drawing.Rectangle(600, 1224, 96, 60)
        Add9.Bounds = New System.Drawing.Rectangle(780, 1236, 96, 96)
        Multiply51.Bounds = New System.Drawing.Rectangle(444, 1260, 96, 60)
        Multiply53.Bounds = New System.Drawing.Rectangle(36, 1272, 96, 60)
        Multiply48.Bounds = New System.Drawing.Rectangle(192, 1284, 96, 60)
        Multiply56.Bounds = New System.Drawing.Rectangle(36, 1332, 96, 60)
        Multiply57.Bounds = New System.Drawing.Rectangle(444, 1332, 96, 60)
        Multiply55.Bounds = New System.Drawing.Rectangle(192, 1344, 96, 60)
        Multiply50.Bounds = New System.Drawing.Rectangle(600, 1344, 96, 60)
        Add7.Bounds = New System.Drawing.Rectangle(780, 1344, 96, 96)
        Multiply6.Bounds = New System.Drawing.Rectangle(36, 1392, 96, 60)
        Multiply11.Bounds = New System.Drawing.Rectangle(444, 1392, 96, 60)
        Multiply5.Bounds = New System.Drawing.Rectangle(600, 1404, 96, 60)
        Multiply7.Bounds = New System.Drawing.Rectangle(444, 1452, 96, 60)
        Multiply2.Bounds = New System.Drawing.Rectangle(600, 1464, 96, 60)
        Multiply3.Bounds = New System.Drawing.Rectangle(444, 1512, 96, 60)
        ' The output stage sits at the bottom right of the page. Multiplexer1 is placed near the
        ' exported output point at (996, 1380), with LessThan1 and Constant46 below it.
        Multiplexer1.Bounds = New System.Drawing.Rectangle(960, 1524, 96, 72)
        LessThan1.Bounds = New System.Drawing.Rectangle(816, 1596, 120, 60)
        Constant46.Bounds = New System.Drawing.Rectangle(636, 1680, 96, 12)

        ' Each shape declared above, labels included, is added once here. A new block has to be
        ' declared, placed, added here and linked in the same way as the others.
        Shapes.Add(SquareRoot1)
        Shapes.Add(Label1)
        Shapes.Add(Constant1)
        Shapes.Add(Label2)
        Shapes.Add(Multiply1)
        Shapes.Add(Constant2)
        Shapes.Add(Label3)
        Shapes.Add(Add1)
        Shapes.Add(Constant3)
        Shapes.Add(Label4)
        Shapes.Add(Multiply8)
        Shapes.Add(Constant11)
        Shapes.Add(Label5)
        Shapes.Add(Constant13)
        Shapes.Add(Multiply10)
        Shapes.Add(Add3)
        Shapes.Add(Label6)
        Shapes.Add(Constant14)
        Shapes.Add(Exponent4)
        Shapes.Add(Label7)
        Shapes.Add(Multiply20)
        Shapes.Add(Constant18)
        Shapes.Add(Constant15)
        Shapes.Add(Label8)
        Shapes.Add(Multiply21)
        Shapes.Add(Constant19)
        Shapes.Add(Constant21)
        Shapes.Add(Label9)
        Shapes.Add(Multiply22)
        Shapes.Add(Constant20)
        Shapes.Add(Exponent5)
        Shapes.Add(Label10)
        Shapes.Add(Multiply23)
        Shapes.Add(Constant22)
        Shapes.Add(Multiply24)
        Shapes.Add(Label11)
        Shapes.Add(Constant23)
        Shapes.Add(Multiply25)
        Shapes.Add(Label12)
        Shapes.Add(Multiply26)
        Shapes.Add(Constant24)
        Shapes.Add(Label13)
        Shapes.Add(Constant25)
        Shapes.Add(Label14)
        Shapes.Add(Multiply27)
        Shapes.Add(Add5)
        Shapes.Add(Constant26)
        Shapes.Add(Label15)
        Shapes.Add(Multiply28)
        Shapes.Add(Constant27)
        Shapes.Add(Label16)
        Shapes.Add(Multiply29)
        Shapes.Add(Constant28)
        Shapes.Add(Multiply30)
        Shapes.Add(Label17)
        Shapes.Add(Exponent6)
        Shapes.Add(Constant29)
        Shapes.Add(Multiply31)
        Shapes.Add(Label18)
        Shapes.Add(Constant30)
        Shapes.Add(Multiply32)
        Shapes.Add(Constant31)
        Shapes.Add(Label19)
        Shapes.Add(Multiply33)
        Shapes.Add(Constant32)
        Shapes.Add(Label20)
        Shapes.Add(Exponent7)
        Shapes.Add(Constant33)
        Shapes.Add(Label21)
        Shapes.Add(Multiply34)
        Shapes.Add(Constant34)
        Shapes.Add(Constant35)
        Shapes.Add(Multiply36)
        Shapes.Add(Add6)
        Shapes.Add(Label22)
        Shapes.Add(Exponent8)
        Shapes.Add(Constant36)
        Shapes.Add(Multiply37)
        Shapes.Add(Label23)
        Shapes.Add(Constant37)
        Shapes.Add(Multiply38)
        Shapes.Add(Constant38)
        Shapes.Add(Label24)
        Shapes.Add(Multiply39)
        Shapes.Add(Constant39)
        Shapes.Add(Exponent9)
        Shapes.Add(Label25)
        Shapes.Add(Multiply40)
        Shapes.Add(Constant40)
        Shapes.Add(Constant41)
        Shapes.Add(Label26)
        Shapes.Add(Multiply41)
        Shapes.Add(Exponent10)
        Shapes.Add(Constant42)
        Shapes.Add(Label27)
        Shapes.Add(Constant43)
        Shapes.Add(Constant44)
        Shapes.Add(Multiply42)
        Shapes.Add(Label28)
        Shapes.Add(Multiply43)
        Shapes.Add(Constant45)
        Shapes.Add(Add8)
        Shapes.Add(Multiply49)
        Shapes.Add(Multiply47)
        Shapes.Add(Multiply54)
        Shapes.Add(Multiply44)
        Shapes.Add(Multiply45)
        Shapes.Add(Multiply46)
        Shapes.Add(Add9)
        Shapes.Add(Multiply51)
        Shapes.Add(Multiply53)
        Shapes.Add(Multiply48)
        Shapes.Add(Multiply56)
        Shapes.Add(Multiply57)
        Shapes.Add(Multiply55)
        Shapes.Add(Multiply50)
        Shapes.Add(Add7)
        Shapes.Add(Multiply6)
        Shapes.Add(Multiply11)
        Shapes.Add(Multiply5)
        Shapes.Add(Multiply7)
        Shapes.Add(Multiply2)
        Shapes.Add(Multiply3)
        Shapes.Add(Multiplexer1)
        Shapes.Add(LessThan1)
        Shapes.Add(Constant46)

        ' S fans out to nine places: the S^1 multiply of each of the seven damper-power groups
        ' (Multiply1, 22, 28, 36, 43, 50 and 45) and the base inputs of Exponent4 and Exponent5.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts.Item("Output"), Multiply1.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts.Item("Output"), Exponent4.InputPorts.Item("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts.Item("Output"), Exponent5.InputPorts.Item("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts.Item("Output"), Multiply22.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts.Item("Output"), Multiply28.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts.Item("Output"), Multiply36.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts.Item("Output"), Multiply43.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts.Item("Output"), Multiply50.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(SquareRoot1.OutputPorts.Item("Output"), Multiply45.InputPorts.Item("Input2"))
        ' Add1 gets its four terms: the bare constant on Input1, then the S, S^2 and S^3 products
        ' on Input2 to Input4.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant1.OutputPorts.Item("Output"), Add1.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply1.OutputPorts.Item("Output"), Add1.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant2.OutputPorts.Item("Output"), Multiply1.InputPorts.Item("Input1"))
        ' Each adder's Input1 takes the previous adder's output, building the chain Add1 → Add3 →
        ' Add5 → Add6 → Add8 → Add9 → Add7. Breaking one of these links drops every group before
        ' it from the result.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add1.OutputPorts.Item("Output"), Add3.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant3.OutputPorts.Item("Output"), Multiply8.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply8.OutputPorts.Item("Output"), Add1.InputPorts.Item("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant11.OutputPorts.Item("Output"), Multiply10.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant13.OutputPorts.Item("Output"), Multiply20.InputPorts.Item("Input2"))
        ' Worked example with D = 0 and a pressure of 4, so S = 2: Add1 gives -8.451221 +
        ' 126.3723·2 - 300.8087·4 + 160.1856·8 = 322.543379. Every later term has a D factor and
        ' adds 0, so that is the final sum.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply10.OutputPorts.Item("Output"), Add1.InputPorts.Item("Input4"))
        ' Add3's running sum passes on to Add5, which starts the D^2 group.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add3.OutputPorts.Item("Output"), Add5.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant14.OutputPorts.Item("Output"), Multiply21.InputPorts.Item("Input2"))
        ' S^2 fans out to the S^2 term of each of the seven damper-power groups: Multiply8, 24,
        ' 30, 38, 47, 5 and 48.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent4.OutputPorts.Item("Output"), Multiply8.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent4.OutputPorts.Item("Output"), Multiply24.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent4.OutputPorts.Item("Output"), Multiply30.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent4.OutputPorts.Item("Output"), Multiply38.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent4.OutputPorts.Item("Output"), Multiply47.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent4.OutputPorts.Item("Output"), Multiply5.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent4.OutputPorts.Item("Output"), Multiply48.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply20.OutputPorts.Item("Output"), Add3.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant18.OutputPorts.Item("Output"), Multiply23.InputPorts.Item("Input2"))
        ' The base goes on each Power block's "Input" port and the power on its "Exponent" port.
        ' Swapping the two links would raise the constant to the power of S.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant15.OutputPorts.Item("Output"), Exponent4.InputPorts.Item("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply21.OutputPorts.Item("Output"), Add3.InputPorts.Item("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant19.OutputPorts.Item("Output"), Multiply25.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant21.OutputPorts.Item("Output"), Exponent5.InputPorts.Item("Exponent"))
        ' In the D^1 group the product D·S^j is formed first and the coefficient is applied
        ' second. All the other groups apply the coefficient to the damper power first, so the
        ' same pattern cannot be copied blindly between groups.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply22.OutputPorts.Item("Output"), Multiply21.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant20.OutputPorts.Item("Output"), Multiply27.InputPorts.Item("Input1"))
        ' S^3 fans out to the S^3 term of each of the seven damper-power groups: Multiply10, 26,
        ' 32, 40, 46, 2 and 55.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent5.OutputPorts.Item("Output"), Multiply10.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent5.OutputPorts.Item("Output"), Multiply26.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent5.OutputPorts.Item("Output"), Multiply32.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent5.OutputPorts.Item("Output"), Multiply40.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent5.OutputPorts.Item("Output"), Multiply46.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent5.OutputPorts.Item("Output"), Multiply2.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent5.OutputPorts.Item("Output"), Multiply55.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply23.OutputPorts.Item("Output"), Add3.InputPorts.Item("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant22.OutputPorts.Item("Output"), Multiply29.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply24.OutputPorts.Item("Output"), Multiply23.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant23.OutputPorts.Item("Output"), Multiply31.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply25.OutputPorts.Item("Output"), Add3.InputPorts.Item("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply26.OutputPorts.Item("Output"), Multiply25.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant24.OutputPorts.Item("Output"), Multiply33.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant25.OutputPorts.Item("Output"), Multiply34.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply27.OutputPorts.Item("Output"), Add5.InputPorts.Item("Input2"))
        ' Add5's running sum passes on to Add6, which starts the D^3 group.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add5.OutputPorts.Item("Output"), Add6.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant26.OutputPorts.Item("Output"), Multiply37.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply28.OutputPorts.Item("Output"), Add5.InputPorts.Item("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant27.OutputPorts.Item("Output"), Multiply39.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply29.OutputPorts.Item("Output"), Multiply28.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant28.OutputPorts.Item("Output"), Multiply41.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply30.OutputPorts.Item("Output"), Add5.InputPorts.Item("Input4"))
        ' D^2 feeds the four D^2 terms: Multiply27, which is the whole term for coefficient 9, and
        ' the first-stage products Multiply29, 31 and 33.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent6.OutputPorts.Item("Output"), Multiply27.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent6.OutputPorts.Item("Output"), Multiply29.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent6.OutputPorts.Item("Output"), Multiply31.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent6.OutputPorts.Item("Output"), Multiply33.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant29.OutputPorts.Item("Output"), Multiply42.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply31.OutputPorts.Item("Output"), Multiply30.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant30.OutputPorts.Item("Output"), Exponent6.InputPorts.Item("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply32.OutputPorts.Item("Output"), Add5.InputPorts.Item("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant31.OutputPorts.Item("Output"), Multiply49.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply33.OutputPorts.Item("Output"), Multiply32.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant32.OutputPorts.Item("Output"), Multiply54.InputPorts.Item("Input1"))
        ' D^3 feeds Multiply34, which is the whole term for coefficient 13, and the first-stage
        ' products Multiply37, 39 and 41.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent7.OutputPorts.Item("Output"), Multiply34.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent7.OutputPorts.Item("Output"), Multiply37.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent7.OutputPorts.Item("Output"), Multiply39.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent7.OutputPorts.Item("Output"), Multiply41.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant33.OutputPorts.Item("Output"), Multiply51.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply34.OutputPorts.Item("Output"), Add6.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant34.OutputPorts.Item("Output"), Exponent7.InputPorts.Item("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant35.OutputPorts.Item("Output"), Multiply57.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply36.OutputPorts.Item("Output"), Add6.InputPorts.Item("Input3"))
        ' Add6's running sum passes on to Add8, which starts the D^4 group.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add6.OutputPorts.Item("Output"), Add8.InputPorts.Item("Input1"))
        ' D^4 feeds Multiply42, which is the whole term for coefficient 17, and the first-stage
        ' products Multiply49, 54 and 51.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent8.OutputPorts.Item("Output"), Multiply42.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent8.OutputPorts.Item("Output"), Multiply49.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent8.OutputPorts.Item("Output"), Multiply54.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent8.OutputPorts.Item("Output"), Multiply51.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant36.OutputPorts.Item("Output"), Multiply11.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply37.OutputPorts.Item("Output"), Multiply36.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant37.OutputPorts.Item("Output"), Exponent8.InputPorts.Item("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply38.OutputPorts.Item("Output"), Add6.InputPorts.Item("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant38.OutputPorts.Item("Output"), Multiply7.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply39.OutputPorts.Item("Output"), Multiply38.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant39.OutputPorts.Item("Output"), Multiply3.InputPorts.Item("Input1"))
        ' D^5 feeds Multiply57, which is the whole term for coefficient 21, and the first-stage
        ' products Multiply11, 7 and 3.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent9.OutputPorts.Item("Output"), Multiply57.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent9.OutputPorts.Item("Output"), Multiply11.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent9.OutputPorts.Item("Output"), Multiply7.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent9.OutputPorts.Item("Output"), Multiply3.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply40.OutputPorts.Item("Output"), Add6.InputPorts.Item("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant40.OutputPorts.Item("Output"), Multiply44.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant41.OutputPorts.Item("Output"), Exponent9.InputPorts.Item("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply41.OutputPorts.Item("Output"), Multiply40.InputPorts.Item("Input1"))
        ' D^6 feeds Multiply44, which is the whole term for coefficient 25, and the first-stage
        ' products Multiply56, 6 and 53.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent10.OutputPorts.Item("Output"), Multiply44.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent10.OutputPorts.Item("Output"), Multiply56.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent10.OutputPorts.Item("Output"), Multiply6.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Exponent10.OutputPorts.Item("Output"), Multiply53.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant42.OutputPorts.Item("Output"), Multiply53.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant43.OutputPorts.Item("Output"), Exponent10.InputPorts.Item("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant44.OutputPorts.Item("Output"), Multiply56.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply42.OutputPorts.Item("Output"), Add8.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply43.OutputPorts.Item("Output"), Add8.InputPorts.Item("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant45.OutputPorts.Item("Output"), Multiply6.InputPorts.Item("Input1"))
        ' Add8's total enters Add9, so the D^6 group joins the chain before the D^5 group that
        ' Add7 adds last. The groups are added out of power order, and each group must stay on its
        ' own adder.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add8.OutputPorts.Item("Output"), Add9.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply49.OutputPorts.Item("Output"), Multiply43.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply47.OutputPorts.Item("Output"), Add8.InputPorts.Item("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply54.OutputPorts.Item("Output"), Multiply47.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply44.OutputPorts.Item("Output"), Add9.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply45.OutputPorts.Item("Output"), Add9.InputPorts.Item("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply46.OutputPorts.Item("Output"), Add8.InputPorts.Item("Input5"))
        ' Add9's total enters Add7, the final adder, whose output is the complete polynomial.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add9.OutputPorts.Item("Output"), Add7.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply51.OutputPorts.Item("Output"), Multiply46.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply53.OutputPorts.Item("Output"), Multiply45.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply48.OutputPorts.Item("Output"), Add9.InputPorts.Item("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply56.OutputPorts.Item("Output"), Multiply48.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply57.OutputPorts.Item("Output"), Add7.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply55.OutputPorts.Item("Output"), Add9.InputPorts.Item("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply50.OutputPorts.Item("Output"), Add7.InputPorts.Item("Input3"))
        ' The full sum goes both to the comparison and to Multiplexer1.Input0. Worked example with
        ' D = 1 and a pressure of 0: only the S^0 coefficients count, giving -8.451221 + 6.209862
        ' - 0.7422762 + 0.03299104 - 0.000657564 + 0.000005925604 - 0.00000001948579 ≈ -2.9513.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add7.OutputPorts.Item("Output"), LessThan1.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Add7.OutputPorts.Item("Output"), Multiplexer1.InputPorts.Item("Input0"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply6.OutputPorts.Item("Output"), Multiply55.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply11.OutputPorts.Item("Output"), Multiply50.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply5.OutputPorts.Item("Output"), Add7.InputPorts.Item("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply7.OutputPorts.Item("Output"), Multiply5.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply2.OutputPorts.Item("Output"), Add7.InputPorts.Item("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiply3.OutputPorts.Item("Output"), Multiply2.InputPorts.Item("Input1"))
        ' The multiplexer's choice is the only value that reaches the exported output. Nothing
        ' downstream of Add7 changes the sum itself.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Multiplexer1.OutputPorts.Item("Output"), Me.OutputPorts.Item("Airflow Calculation"))
        ' Select is true exactly when the sum is below Constant46. The data inputs are numbered 0
        ' for the sum and 1 for Constant46, so with a true selector picking Input1 the output
        ' never drops below Constant46.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(LessThan1.OutputPorts.Item("Output"), Multiplexer1.InputPorts.Item("Select"))
        ' The same Constant46 output is the threshold here and the replacement value on the next
        ' line.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant46.OutputPorts.Item("Output"), LessThan1.InputPorts.Item("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Constant46.OutputPorts.Item("Output"), Multiplexer1.InputPorts.Item("Input1"))
        ' The raw pressure reaches only SquareRoot1. Every term uses S or its powers, never the
        ' pressure directly.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts.Item("Velocity Pressure"), SquareRoot1.InputPorts.Item("Input"))
        ' The damper position enters Input1 of the four D^1 multiplies (Multiply20, 22, 24 and 26)
        ' directly. The remaining links give it as the base to Exponent6 through Exponent10 for
        ' D^2 to D^6.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts.Item("Damper Position"), Multiply20.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts.Item("Damper Position"), Multiply22.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts.Item("Damper Position"), Multiply24.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts.Item("Damper Position"), Multiply26.InputPorts.Item("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts.Item("Damper Position"), Exponent6.InputPorts.Item("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts.Item("Damper Position"), Exponent10.InputPorts.Item("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts.Item("Damper Position"), Exponent9.InputPorts.Item("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts.Item("Damper Position"), Exponent7.InputPorts.Item("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts.Item("Damper Position"), Exponent8.InputPorts.Item("Input"))
    End Sub

End Class
