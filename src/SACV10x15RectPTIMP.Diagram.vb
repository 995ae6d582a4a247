' Builds a composite block that turns a Velocity Pressure input and a Damper Position input into
' an Airflow Calculation output. It does this by evaluating a 28-term polynomial in s, the square
' root of the pressure (powers 0 to 3), and D, the damper position (powers 0 to 6). CreateBlocks
' works in four passes: it declares the shapes, sets their values and positions, adds every shape
' to Shapes, and then wires ports with Block.CreateLink. The terms are summed through a chain of
' seven Add blocks, one per damper power, and each passes its running total into Input1 of the
' next. At the end, a LessThan and a Multiplexer compare the sum with the constant B125, and when
' the sum is lower they send B125 to the output instead. The text labels numbered 1 to 28 sit
' beside their coefficient constants and carry no data.
Imports Distech.Gpl.Model
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks


Partial Public Class SACV10x15RectPTIMP
    Inherits Distech.Gpl.Model.Shapes.Blocks.CompositeBlock

    ''' <summary>
    ''' Builds the entire diagram in a single call. The exported ports are created before the final
    ''' links look them up by name through Me.InputPorts and Me.OutputPorts. Every shape is also
    ''' added to Shapes before any link is drawn between them.
    ''' </summary>
    Sub CreateBlocks()
        ' The 1100 by 1700 page holds the extreme bounds set below. B123 reaches x = 960 + 96 =
        ' 1056, and B125 reaches y = 1680 + 12 = 1692.
        Me.PageSize = New System.Drawing.Size(1100, 1700)
        ' The With block lets the exported-port calls below use the shorter ".CreateExportedInput"
        ' form on this composite block.
        With Me
            'Create Blocks 
            Dim B1 As New SquareRoot
            ' T1 is the first of 28 numbered labels. Label n is drawn 24 px above the constant
            ' that holds coefficient n.
            Dim T1 As New TextShape
            ' B61 holds coefficient 1, the only term that multiplies neither s nor D. It goes
            ' straight into B5.
            Dim B61 As New InternalConstantNumeric
            Dim T14 As New TextShape
            ' B373 forms coefficient 2 times s.
            Dim B373 As New Multiply
            Dim B378 As New InternalConstantNumeric
            Dim T49 As New TextShape
            ' B5 adds the four D^0 terms: coefficients 1 to 4 times s^0 through s^3. It is the
            ' only adder in the chain with no running total coming in.
            Dim B5 As New Add
            Dim B13 As New InternalConstantNumeric
            Dim T2 As New TextShape
            ' B7 multiplies coefficient 3 (B13) by s^2 from B18.
            Dim B7 As New Multiply
            Dim B8 As New InternalConstantNumeric
            Dim T3 As New TextShape
            Dim B10 As New InternalConstantNumeric
            ' B14 multiplies coefficient 4 (B8) by s^3 from B29. B15 then adds B5's total to the
            ' four D^1 terms.
            Dim B14 As New Multiply
            Dim B15 As New Add
            Dim T6 As New TextShape
            Dim B17 As New InternalConstantNumeric
            ' B18 squares s, using exponent 2 from B19. It feeds the s^2 term of each of the seven
            ' damper-power rows.
            Dim B18 As New Power
            Dim T7 As New TextShape
            Dim B20 As New Multiply
            Dim B21 As New InternalConstantNumeric
            Dim B19 As New InternalConstantNumeric
            Dim T8 As New TextShape
            Dim B23 As New Multiply
            Dim B58 As New InternalConstantNumeric
            Dim B35 As New InternalConstantNumeric
            Dim T9 As New TextShape
            Dim B27 As New Multiply
            Dim B28 As New InternalConstantNumeric
            ' B29 cubes s, using exponent 3 from B35. It supplies the s^3 factor for all seven
            ' rows.
            Dim B29 As New Power
            Dim T10 As New TextShape
            Dim B30 As New Multiply
            Dim B32 As New InternalConstantNumeric
            Dim B25 As New Multiply
            Dim T11 As New TextShape
            Dim B34 As New InternalConstantNumeric
            Dim B26 As New Multiply
            Dim T12 As New TextShape
            Dim B33 As New Multiply
            Dim B37 As New InternalConstantNumeric
            Dim T13 As New TextShape
            Dim B39 As New InternalConstantNumeric
            Dim T16 As New TextShape
            ' B43 is the D^2 term with no pressure factor: coefficient 9 (B28) times D^2. B31
            ' collects B15's total plus the four D^2 terms.
            Dim B43 As New Multiply
            Dim B31 As New Add
            Dim B46 As New InternalConstantNumeric
            Dim T17 As New TextShape
            Dim B42 As New Multiply
            Dim B52 As New InternalConstantNumeric
            Dim T22 As New TextShape
            Dim B44 As New Multiply
            Dim B57 As New InternalConstantNumeric
            Dim B45 As New Multiply
            Dim T24 As New TextShape
            ' B47 squares the damper position (exponent from B54). Its output goes to B43, B44,
            ' B48 and B67.
            Dim B47 As New Power
            Dim B55 As New InternalConstantNumeric
            Dim B48 As New Multiply
            Dim T29 As New TextShape
            Dim B54 As New InternalConstantNumeric
            Dim B65 As New Multiply
            Dim B64 As New InternalConstantNumeric
            Dim T26 As New TextShape
            Dim B67 As New Multiply
            Dim B66 As New InternalConstantNumeric
            Dim T27 As New TextShape
            ' B69 cubes the damper position (exponent from B78). It feeds the D^3 row through B77,
            ' B83, B92 and B97.
            Dim B69 As New Power
            Dim B75 As New InternalConstantNumeric
            Dim T30 As New TextShape
            Dim B77 As New Multiply
            Dim B78 As New InternalConstantNumeric
            Dim B73 As New InternalConstantNumeric
            Dim B79 As New Multiply
            ' B74 collects B31's total plus the four D^3 terms.
            Dim B74 As New Add
            Dim T31 As New TextShape
            ' B82 raises the damper position to the fourth power (exponent from B85). It feeds B3,
            ' B113, B114 and B105.
            Dim B82 As New Power
            Dim B81 As New InternalConstantNumeric
            Dim B83 As New Multiply
            Dim T32 As New TextShape
            Dim B85 As New InternalConstantNumeric
            Dim B90 As New Multiply
            Dim B86 As New InternalConstantNumeric
            Dim T34 As New TextShape
            Dim B92 As New Multiply
            Dim B91 As New InternalConstantNumeric
            ' B93 gives the damper position to the fifth power (exponent from B80). It feeds B115,
            ' B116, B117 and B118, which make up the D^5 row.
            Dim B93 As New Power
            Dim T35 As New TextShape
            Dim B87 As New Multiply
            Dim B88 As New InternalConstantNumeric
            Dim B80 As New InternalConstantNumeric
            Dim T36 As New TextShape
            Dim B97 As New Multiply
            ' B96 gives the damper position to the sixth power (exponent from B56). It feeds B111,
            ' B104, B106 and B98, which make up the D^6 row.
            Dim B96 As New Power
            Dim B94 As New InternalConstantNumeric
            Dim T37 As New TextShape
            Dim B56 As New InternalConstantNumeric
            Dim B59 As New InternalConstantNumeric
            Dim B3 As New Multiply
            Dim T41 As New TextShape
            Dim B2 As New Multiply
            Dim B63 As New InternalConstantNumeric
            ' B4 collects B74's total plus the four D^4 terms.
            Dim B4 As New Add
            ' These multipliers build the D^4, D^5 and D^6 terms. Each term first multiplies a
            ' coefficient by a damper power, then multiplies by a power of s, except terms that
            ' have no pressure factor.
            Dim B113 As New Multiply
            Dim B107 As New Multiply
            Dim B114 As New Multiply
            Dim B111 As New Multiply
            Dim B109 As New Multiply
            Dim B108 As New Multiply
            ' B110 adds the D^6 row to B4's total. Because addition ignores order, the D^6 row is
            ' summed ahead of the D^5 row without changing the result.
            Dim B110 As New Add
            Dim B105 As New Multiply
            Dim B104 As New Multiply
            Dim B103 As New Multiply
            Dim B106 As New Multiply
            Dim B115 As New Multiply
            Dim B112 As New Multiply
            Dim B102 As New Multiply
            ' B101 adds the D^5 row and yields the complete 28-term sum. That sum is both compared
            ' and passed through by the blocks below.
            Dim B101 As New Add
            Dim B98 As New Multiply
            Dim B116 As New Multiply
            Dim B120 As New Multiply
            Dim B117 As New Multiply
            Dim B121 As New Multiply
            Dim B118 As New Multiply
            ' B123 chooses between the polynomial (Input0) and B125 (Input1) according to its
            ' Select input.
            Dim B123 As New Multiplexer
            ' B124 reports whether the polynomial sum (Input1) is less than B125 (Input2).
            Dim B124 As New LessThan
            ' B125 gets no SingleValue assignment in this method. Whatever value the block holds
            ' serves both as the threshold and as the substitute output.
            Dim B125 As New InternalConstantNumeric

            'Create Exported Inputs and Outputs
            .CreateExportedInput("Velocity Pressure", PortType.Numeric, New System.Drawing.Point(60, 12))
            ' Damper Position is the D variable. Its raw value and its powers 2 through 6 multiply
            ' every coefficient from 5 to 28.
            .CreateExportedInput("Damper Position", PortType.Numeric, New System.Drawing.Point(60, 36))
            ' The exported output receives only what B123 selects, never the raw polynomial sum.
            .CreateExportedOutput("Airflow Calculation", PortType.Numeric, New System.Drawing.Point(996, 1380))

            '------------------------------------------------------
            B1.Bounds = New System.Drawing.Rectangle(576, 84, 96, 48)
            ' Every numbered label repeats this style: square corners, centred 16-point Arial, a
            ' visible border, and a 48 by 26 box at x = 12.
            T1.CornerStyle = CornerStyle.Square
            T1.Text = "1"
            T1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T1.BorderVisible = True
            T1.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T1.Bounds = New System.Drawing.Rectangle(12, 120, 48, 26)
            ' Coefficient values are stored as SingleValue. With s = 1 (pressure 1) and D = 0,
            ' only coefficients 1 to 4 remain: 24.09061 − 238.7276 + 682.1768 − 324.8091 =
            ' 142.73071.
            B61.SingleValue = 24.09061
            ' Coefficient constants are 96 by 12 boxes in the left column, so their labels can
            ' overlap them slightly from above.
            B61.Bounds = New System.Drawing.Rectangle(12, 144, 96, 12)
            T14.CornerStyle = CornerStyle.Square
            T14.Text = "2"
            T14.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T14.BorderVisible = True
            T14.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T14.Bounds = New System.Drawing.Rectangle(12, 156, 48, 26)
            ' Multipliers in the x = 444 column form the first product of a term. The x = 600
            ' column holds the second product, and the adders sit near x = 756 to 780.
            B373.Bounds = New System.Drawing.Rectangle(444, 168, 96, 60)
            ' Coefficient 2 is the s^1 term of the D^0 row, read by B373.
            B378.SingleValue = -238.7276
            B378.Bounds = New System.Drawing.Rectangle(12, 180, 96, 12)
            T49.CornerStyle = CornerStyle.Square
            T49.Text = "3"
            T49.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T49.BorderVisible = True
            T49.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T49.Bounds = New System.Drawing.Rectangle(12, 192, 48, 26)
            B5.Bounds = New System.Drawing.Rectangle(648, 204, 96, 84)
            ' Coefficient 3 is the s^2 term of the D^0 row, read by B7.
            B13.SingleValue = 682.1768
            B13.Bounds = New System.Drawing.Rectangle(12, 216, 96, 12)
            T2.CornerStyle = CornerStyle.Square
            T2.Text = "4"
            T2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T2.BorderVisible = True
            T2.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T2.Bounds = New System.Drawing.Rectangle(12, 228, 48, 26)
            B7.Bounds = New System.Drawing.Rectangle(444, 228, 96, 60)
            ' Coefficient 4 is the s^3 term of the D^0 row, read by B14.
            B8.SingleValue = -324.8091
            B8.Bounds = New System.Drawing.Rectangle(12, 252, 96, 12)
            T3.CornerStyle = CornerStyle.Square
            T3.Text = "5"
            T3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T3.BorderVisible = True
            T3.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T3.Bounds = New System.Drawing.Rectangle(12, 264, 48, 26)
            ' Coefficient 5 starts the D^1 row. It multiplies the raw damper position in B20,
            ' which has no pressure factor.
            B10.SingleValue = -18.23639
            B10.Bounds = New System.Drawing.Rectangle(12, 288, 96, 12)
            B14.Bounds = New System.Drawing.Rectangle(444, 288, 96, 60)
            B15.Bounds = New System.Drawing.Rectangle(780, 288, 96, 96)
            T6.CornerStyle = CornerStyle.Square
            T6.Text = "6"
            T6.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T6.BorderVisible = True
            T6.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T6.Bounds = New System.Drawing.Rectangle(12, 300, 48, 26)
            ' Coefficient 6 multiplies D·s. In the D^1 row the damper value is multiplied by the s
            ' power first (B27, B25, B33), and the coefficient is applied last (B23, B30, B26).
            B17.SingleValue = 157.9694
            B17.Bounds = New System.Drawing.Rectangle(12, 324, 96, 12)
            B18.Bounds = New System.Drawing.Rectangle(252, 324, 108, 60)
            T7.CornerStyle = CornerStyle.Square
            T7.Text = "7"
            T7.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T7.BorderVisible = True
            T7.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T7.Bounds = New System.Drawing.Rectangle(12, 336, 48, 26)
            B20.Bounds = New System.Drawing.Rectangle(444, 348, 96, 60)
            ' Coefficient 7 is applied to D·s^2 in B30.
            B21.SingleValue = -343.5538
            B21.Bounds = New System.Drawing.Rectangle(12, 360, 96, 12)
            ' B19 provides exponent 2 to B18, so B18 outputs s^2. For a pressure of at least zero
            ' this equals the pressure itself.
            B19.SingleValue = 2
            B19.Bounds = New System.Drawing.Rectangle(132, 360, 96, 12)
            T8.CornerStyle = CornerStyle.Square
            T8.Text = "8"
            T8.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T8.BorderVisible = True
            T8.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T8.Bounds = New System.Drawing.Rectangle(12, 372, 48, 26)
            B23.Bounds = New System.Drawing.Rectangle(600, 384, 96, 60)
            ' Coefficient 8 is applied to D·s^3 in B26.
            B58.SingleValue = 152.9693
            B58.Bounds = New System.Drawing.Rectangle(12, 396, 96, 12)
            ' B35 provides exponent 3 to B29, so B29 outputs s^3.
            B35.SingleValue = 3
            B35.Bounds = New System.Drawing.Rectangle(132, 396, 96, 12)
            T9.CornerStyle = CornerStyle.Square
            T9.Text = "9"
            T9.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T9.BorderVisible = True
            T9.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T9.Bounds = New System.Drawing.Rectangle(12, 408, 48, 26)
            B27.Bounds = New System.Drawing.Rectangle(444, 408, 96, 60)
            ' Coefficient 9 starts the D^2 row. Coefficients 9 to 12 go with s^0 through s^3.
            B28.SingleValue = 2.109296
            B28.Bounds = New System.Drawing.Rectangle(12, 432, 96, 12)
            B29.Bounds = New System.Drawing.Rectangle(240, 432, 108, 60)
            T10.CornerStyle = CornerStyle.Square
            T10.Text = "10"
            T10.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T10.BorderVisible = True
            T10.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T10.Bounds = New System.Drawing.Rectangle(12, 444, 48, 26)
            B30.Bounds = New System.Drawing.Rectangle(600, 444, 96, 60)
            ' Coefficient 10 is multiplied by D^2 in B44, and the product is then multiplied by s
            ' in B42.
            B32.SingleValue = -16.54255
            B32.Bounds = New System.Drawing.Rectangle(12, 468, 96, 12)
            B25.Bounds = New System.Drawing.Rectangle(444, 468, 96, 60)
            T11.CornerStyle = CornerStyle.Square
            T11.Text = "11"
            T11.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T11.BorderVisible = True
            T11.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T11.Bounds = New System.Drawing.Rectangle(12, 480, 48, 26)
            ' Coefficient 11 is multiplied by D^2 in B48, and the product is then multiplied by
            ' s^2 in B45.
            B34.SingleValue = 34.22001
            B34.Bounds = New System.Drawing.Rectangle(12, 504, 96, 12)
            B26.Bounds = New System.Drawing.Rectangle(600, 504, 96, 60)
            T12.CornerStyle = CornerStyle.Square
            T12.Text = "12"
            T12.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T12.BorderVisible = True
            T12.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T12.Bounds = New System.Drawing.Rectangle(12, 516, 48, 26)
            B33.Bounds = New System.Drawing.Rectangle(444, 528, 96, 60)
            ' Coefficient 12 is multiplied by D^2 in B67, and the product is then multiplied by
            ' s^3 in B65.
            B37.SingleValue = -14.67998
            B37.Bounds = New System.Drawing.Rectangle(12, 540, 96, 12)
            T13.CornerStyle = CornerStyle.Square
            T13.Text = "13"
            T13.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T13.BorderVisible = True
            T13.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T13.Bounds = New System.Drawing.Rectangle(12, 552, 48, 26)
            ' Coefficient 13 starts the D^3 row. For example, the whole D^3 row at D = 1 and s = 1
            ' sums to about −0.18147.
            B39.SingleValue = -0.09039594
            B39.Bounds = New System.Drawing.Rectangle(12, 576, 96, 12)
            T16.CornerStyle = CornerStyle.Square
            T16.Text = "14"
            T16.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T16.BorderVisible = True
            T16.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T16.Bounds = New System.Drawing.Rectangle(12, 588, 48, 26)
            B43.Bounds = New System.Drawing.Rectangle(444, 600, 96, 60)
            B31.Bounds = New System.Drawing.Rectangle(756, 600, 96, 96)
            ' Coefficient 14 multiplies D^3 in B83, and B79 then applies s.
            B46.SingleValue = 0.6858742
            B46.Bounds = New System.Drawing.Rectangle(12, 612, 96, 12)
            T17.CornerStyle = CornerStyle.Square
            T17.Text = "15"
            T17.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T17.BorderVisible = True
            T17.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T17.Bounds = New System.Drawing.Rectangle(12, 624, 48, 26)
            B42.Bounds = New System.Drawing.Rectangle(600, 624, 96, 60)
            ' Coefficient 15 multiplies D^3 in B92, and B90 then applies s^2.
            B52.SingleValue = -1.325809
            B52.Bounds = New System.Drawing.Rectangle(12, 648, 96, 12)
            T22.CornerStyle = CornerStyle.Square
            T22.Text = "16"
            T22.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T22.BorderVisible = True
            T22.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T22.Bounds = New System.Drawing.Rectangle(12, 660, 48, 26)
            B44.Bounds = New System.Drawing.Rectangle(444, 660, 96, 60)
            ' Coefficient 16 multiplies D^3 in B97, and B87 then applies s^3.
            B57.SingleValue = 0.5488618
            B57.Bounds = New System.Drawing.Rectangle(12, 684, 96, 12)
            B45.Bounds = New System.Drawing.Rectangle(600, 684, 96, 60)
            T24.CornerStyle = CornerStyle.Square
            T24.Text = "17"
            T24.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T24.BorderVisible = True
            T24.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T24.Bounds = New System.Drawing.Rectangle(12, 696, 48, 26)
            B47.Bounds = New System.Drawing.Rectangle(252, 696, 108, 60)
            ' Coefficient 17 starts the D^4 row and goes into B3 with D^4. Coefficients 18, 19 and
            ' 20 follow through B113/B2, B114/B107 and B105/B108.
            B55.SingleValue = 0.001746135
            B55.Bounds = New System.Drawing.Rectangle(12, 720, 96, 12)
            B48.Bounds = New System.Drawing.Rectangle(444, 720, 96, 60)
            T29.CornerStyle = CornerStyle.Square
            T29.Text = "18"
            T29.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T29.BorderVisible = True
            T29.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T29.Bounds = New System.Drawing.Rectangle(12, 732, 48, 26)
            ' B54 provides exponent 2 to B47, so B47 outputs the square of the damper position.
            B54.SingleValue = 2
            B54.Bounds = New System.Drawing.Rectangle(132, 732, 96, 12)
            B65.Bounds = New System.Drawing.Rectangle(600, 744, 96, 60)
            B64.SingleValue = -0.01267508
            B64.Bounds = New System.Drawing.Rectangle(12, 756, 96, 12)
            T26.CornerStyle = CornerStyle.Square
            T26.Text = "19"
            T26.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T26.BorderVisible = True
            T26.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T26.Bounds = New System.Drawing.Rectangle(12, 768, 48, 26)
            B67.Bounds = New System.Drawing.Rectangle(444, 780, 96, 60)
            B66.SingleValue = 0.0236177
            B66.Bounds = New System.Drawing.Rectangle(12, 792, 96, 12)
            T27.CornerStyle = CornerStyle.Square
            T27.Text = "20"
            T27.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T27.BorderVisible = True
            T27.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T27.Bounds = New System.Drawing.Rectangle(12, 804, 48, 26)
            B69.Bounds = New System.Drawing.Rectangle(264, 816, 108, 60)
            B75.SingleValue = -0.009416123
            B75.Bounds = New System.Drawing.Rectangle(12, 828, 96, 12)
            T30.CornerStyle = CornerStyle.Square
            T30.Text = "21"
            T30.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T30.BorderVisible = True
            T30.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T30.Bounds = New System.Drawing.Rectangle(12, 840, 48, 26)
            B77.Bounds = New System.Drawing.Rectangle(444, 840, 96, 60)
            ' B78 provides exponent 3 to B69.
            B78.SingleValue = 3
            B78.Bounds = New System.Drawing.Rectangle(144, 852, 96, 12)
            ' Coefficient 21 starts the D^5 row and is multiplied by D^5 in B115. These later rows
            ' use very small coefficients to offset the large damper powers.
            B73.SingleValue = -0.00001536341
            B73.Bounds = New System.Drawing.Rectangle(12, 864, 96, 12)
            B79.Bounds = New System.Drawing.Rectangle(600, 864, 96, 60)
            B74.Bounds = New System.Drawing.Rectangle(756, 864, 96, 96)
            T31.CornerStyle = CornerStyle.Square
            T31.Text = "22"
            T31.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T31.BorderVisible = True
            T31.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T31.Bounds = New System.Drawing.Rectangle(12, 876, 48, 26)
            B82.Bounds = New System.Drawing.Rectangle(264, 876, 108, 60)
            ' Coefficient 22 goes through B116 and then through B102, which multiplies by s.
            B81.SingleValue = 0.0001080559
            B81.Bounds = New System.Drawing.Rectangle(12, 900, 96, 12)
            B83.Bounds = New System.Drawing.Rectangle(444, 900, 96, 60)
            T32.CornerStyle = CornerStyle.Square
            T32.Text = "23"
            T32.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T32.BorderVisible = True
            T32.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T32.Bounds = New System.Drawing.Rectangle(12, 912, 48, 26)
            ' B85 provides exponent 4 to B82.
            B85.SingleValue = 4
            B85.Bounds = New System.Drawing.Rectangle(156, 912, 96, 12)
            B90.Bounds = New System.Drawing.Rectangle(600, 924, 96, 60)
            ' Coefficient 23 goes through B117 and then through B120, which multiplies by s^2.
            B86.SingleValue = -0.0001941577
            B86.Bounds = New System.Drawing.Rectangle(12, 936, 96, 12)
            T34.CornerStyle = CornerStyle.Square
            T34.Text = "24"
            T34.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T34.BorderVisible = True
            T34.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T34.Bounds = New System.Drawing.Rectangle(12, 948, 48, 26)
            B92.Bounds = New System.Drawing.Rectangle(444, 960, 96, 60)
            ' Coefficient 24 goes through B118 and then through B121, which multiplies by s^3.
            B91.SingleValue = 0.0000742983
            B91.Bounds = New System.Drawing.Rectangle(12, 972, 96, 12)
            B93.Bounds = New System.Drawing.Rectangle(276, 972, 108, 60)
            T35.CornerStyle = CornerStyle.Square
            T35.Text = "25"
            T35.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T35.BorderVisible = True
            T35.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T35.Bounds = New System.Drawing.Rectangle(12, 984, 48, 26)
            B87.Bounds = New System.Drawing.Rectangle(600, 984, 96, 60)
            ' Coefficient 25 starts the D^6 row and is multiplied by D^6 in B111. Coefficients 26
            ' to 28 follow through B104/B109, B106/B103 and B98/B112.
            B88.SingleValue = 0.00000005010111
            B88.Bounds = New System.Drawing.Rectangle(12, 1008, 96, 12)
            ' B80 provides exponent 5 to B93.
            B80.SingleValue = 5
            B80.Bounds = New System.Drawing.Rectangle(156, 1008, 96, 12)
            T36.CornerStyle = CornerStyle.Square
            T36.Text = "26"
            T36.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T36.BorderVisible = True
            T36.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T36.Bounds = New System.Drawing.Rectangle(12, 1020, 48, 26)
            B97.Bounds = New System.Drawing.Rectangle(444, 1020, 96, 60)
            B96.Bounds = New System.Drawing.Rectangle(276, 1032, 108, 60)
            B94.SingleValue = -0.0000003455426
            B94.Bounds = New System.Drawing.Rectangle(12, 1044, 96, 12)
            T37.CornerStyle = CornerStyle.Square
            T37.Text = "27"
            T37.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T37.BorderVisible = True
            T37.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T37.Bounds = New System.Drawing.Rectangle(12, 1056, 48, 26)
            ' B56 provides exponent 6 to B96.
            B56.SingleValue = 6
            B56.Bounds = New System.Drawing.Rectangle(156, 1068, 96, 12)
            B59.SingleValue = 0.000000597116
            B59.Bounds = New System.Drawing.Rectangle(12, 1080, 96, 12)
            B3.Bounds = New System.Drawing.Rectangle(444, 1080, 96, 60)
            T41.CornerStyle = CornerStyle.Square
            T41.Text = "28"
            T41.Alignment = System.Windows.Forms.HorizontalAlignment.Center
            T41.BorderVisible = True
            T41.Font = New System.Drawing.Font("Arial", 16, System.Drawing.FontStyle.Regular)
            T41.Bounds = New System.Drawing.Rectangle(12, 1092, 48, 26)
            B2.Bounds = New System.Drawing.Rectangle(600, 1104, 96, 60)
            B63.SingleValue = -0.0000002185463
            B63.Bounds = New System.Drawing.Rectangle(12, 1116, 96, 12)
            B4.Bounds = New System.Drawing.Rectangle(780, 1128, 96, 96)
            ' These multipliers and adders carry no constant value. The only setting they need
            ' here is their position; their behaviour comes from the links below.
            B113.Bounds = New System.Drawing.Rectangle(444, 1140, 96, 60)
            B107.Bounds = New System.Drawing.Rectangle(600, 1164, 96, 60)
            B114.Bounds = New System.Drawing.Rectangle(444, 1200, 96, 60)
            B111.Bounds = New System.Drawing.Rectangle(36, 1212, 96, 60)
            B109.Bounds = New System.Drawing.Rectangle(192, 1224, 96, 60)
            B108.Bounds = New System.Drawing.Rectangle(600, 1224, 96, 60)
            B110.Bounds = New System.Drawing.Rectangle(780, 1236, 96, 96)
            B105.Bounds = New System.Drawing.Rectangle(444, 1260, 96, 60)
            B104.Bounds = New System.Drawing.Rectangle(36, 1272, 96, 60)
            B103.Bounds = New System.Drawing.Rectangle(192, 1284, 96, 60)
            B106.Bounds = New System.Drawing.Rectangle(36, 1332, 96, 60)
            B115.Bounds = New System.Drawing.Rectangle(444, 1332, 96, 60)
            B112.Bounds = New System.Drawing.Rectangle(192, 1344, 96, 60)
            B102.Bounds = New System.Drawing.Rectangle(600, 1344, 96, 60)
            B101.Bounds = New System.Drawing.Rectangle(780, 1344, 96, 96)
            B98.Bounds = New System.Drawing.Rectangle(36, 1392, 96, 60)
            B116.Bounds = New System.Drawing.Rectangle(444, 1392, 96, 60)
            B120.Bounds = New System.Drawing.Rectangle(600, 1404, 96, 60)
            B117.Bounds = New System.Drawing.Rectangle(444, 1452, 96, 60)
            B121.Bounds = New System.Drawing.Rectangle(600, 1464, 96, 60)
            B118.Bounds = New System.Drawing.Rectangle(444, 1512, 96, 60)
            ' B123 sits at the right edge, next to the exported output that it drives.
            B123.Bounds = New System.Drawing.Rectangle(960, 1524, 96, 72)
            ' B124 is placed below the multiplexer and drives its Select port.
            B124.Bounds = New System.Drawing.Rectangle(816, 1596, 120, 60)
            ' B125 sits at the foot of the page. It serves both the comparison and the
            ' multiplexer's Input1.
            B125.Bounds = New System.Drawing.Rectangle(636, 1680, 96, 12)

            '------------------------------------------------------
            Me.Shapes.Add(B1)
            ' Shapes are registered here in their declaration order. The links below connect
            ' blocks already added to this composite.
            Me.Shapes.Add(T1)
            Me.Shapes.Add(B61)
            Me.Shapes.Add(T14)
            Me.Shapes.Add(B373)
            Me.Shapes.Add(B378)
            Me.Shapes.Add(T49)
            Me.Shapes.Add(B5)
            Me.Shapes.Add(B13)
            Me.Shapes.Add(T2)
            Me.Shapes.Add(B7)
            Me.Shapes.Add(B8)
            Me.Shapes.Add(T3)
            Me.Shapes.Add(B10)
            Me.Shapes.Add(B14)
            Me.Shapes.Add(B15)
            Me.Shapes.Add(T6)
            Me.Shapes.Add(B17)
            Me.Shapes.Add(B18)
            Me.Shapes.Add(T7)
            Me.Shapes.Add(B20)
            Me.Shapes.Add(B21)
            Me.Shapes.Add(B19)
            Me.Shapes.Add(T8)
            Me.Shapes.Add(B23)
            Me.Shapes.Add(B58)
            Me.Shapes.Add(B35)
            Me.Shapes.Add(T9)
            Me.Shapes.Add(B27)
            Me.Shapes.Add(B28)
            Me.Shapes.Add(B29)
            Me.Shapes.Add(T10)
            Me.Shapes.Add(B30)
            Me.Shapes.Add(B32)
            Me.Shapes.Add(B25)
            Me.Shapes.Add(T11)
            Me.Shapes.Add(B34)
            Me.Shapes.Add(B26)
            Me.Shapes.Add(T12)
            Me.Shapes.Add(B33)
            Me.Shapes.Add(B37)
            Me.Shapes.Add(T13)
            Me.Shapes.Add(B39)
            Me.Shapes.Add(T16)
            Me.Shapes.Add(B43)
            Me.Shapes.Add(B31)
            Me.Shapes.Add(B46)
            Me.Shapes.Add(T17)
            Me.Shapes.Add(B42)
            Me.Shapes.Add(B52)
            Me.Shapes.Add(T22)
            Me.Shapes.Add(B44)
            Me.Shapes.Add(B57)
            Me.Shapes.Add(B45)
            Me.Shapes.Add(T24)
            Me.Shapes.Add(B47)
            Me.Shapes.Add(B55)
            Me.Shapes.Add(B48)
            Me.Shapes.Add(T29)
            Me.Shapes.Add(B54)
            Me.Shapes.Add(B65)
            Me.Shapes.Add(B64)
            Me.Shapes.Add(T26)
            Me.Shapes.Add(B67)
            Me.Shapes.Add(B66)
            Me.Shapes.Add(T27)
            Me.Shapes.Add(B69)
            Me.Shapes.Add(B75)
            Me.Shapes.Add(T30)
            Me.Shapes.Add(B77)
            Me.Shapes.Add(B78)
            Me.Shapes.Add(B73)
            Me.Shapes.Add(B79)
            Me.Shapes.Add(B74)
            Me.Shapes.Add(T31)
            Me.Shapes.Add(B82)
            Me.Shapes.Add(B81)
            Me.Shapes.Add(B83)
            Me.Shapes.Add(T32)
            Me.Shapes.Add(B85)
            Me.Shapes.Add(B90)
            Me.Shapes.Add(B86)
            Me.Shapes.Add(T34)
            Me.Shapes.Add(B92)
            Me.Shapes.Add(B91)
            Me.Shapes.Add(B93)
            Me.Shapes.Add(T35)
            Me.Shapes.Add(B87)
            Me.Shapes.Add(B88)
            Me.Shapes.Add(B80)
            Me.Shapes.Add(T36)
            Me.Shapes.Add(B97)
            Me.Shapes.Add(B96)
            Me.Shapes.Add(B94)
            Me.Shapes.Add(T37)
            Me.Shapes.Add(B56)
            Me.Shapes.Add(B59)
            Me.Shapes.Add(B3)
            Me.Shapes.Add(T41)
            Me.Shapes.Add(B2)
            Me.Shapes.Add(B63)
            Me.Shapes.Add(B4)
            Me.Shapes.Add(B113)
            Me.Shapes.Add(B107)
            Me.Shapes.Add(B114)
            Me.Shapes.Add(B111)
            Me.Shapes.Add(B109)
            Me.Shapes.Add(B108)
            Me.Shapes.Add(B110)
            Me.Shapes.Add(B105)
            Me.Shapes.Add(B104)
            Me.Shapes.Add(B103)
            Me.Shapes.Add(B106)
            Me.Shapes.Add(B115)
            Me.Shapes.Add(B112)
            Me.Shapes.Add(B102)
            Me.Shapes.Add(B101)
            Me.Shapes.Add(B98)
            Me.Shapes.Add(B116)
            Me.Shapes.Add(B120)
            Me.Shapes.Add(B117)
            Me.Shapes.Add(B121)
            Me.Shapes.Add(B118)
            Me.Shapes.Add(B123)
            Me.Shapes.Add(B124)
            Me.Shapes.Add(B125)

            '------------------------------------------------------
            Block.CreateLink(B1.OutputPorts("Output"), B373.InputPorts("Input2"))
            ' s fans out to nine blocks: the s^1 multiplier of each of the seven rows (B373, B27,
            ' B42, B79, B2, B102, B109), plus the Power blocks B18 and B29.
            Block.CreateLink(B1.OutputPorts("Output"), B18.InputPorts("Input"))
            Block.CreateLink(B1.OutputPorts("Output"), B29.InputPorts("Input"))
            Block.CreateLink(B1.OutputPorts("Output"), B27.InputPorts("Input2"))
            Block.CreateLink(B1.OutputPorts("Output"), B42.InputPorts("Input2"))
            Block.CreateLink(B1.OutputPorts("Output"), B79.InputPorts("Input2"))
            Block.CreateLink(B1.OutputPorts("Output"), B2.InputPorts("Input2"))
            Block.CreateLink(B1.OutputPorts("Output"), B102.InputPorts("Input2"))
            Block.CreateLink(B1.OutputPorts("Output"), B109.InputPorts("Input2"))
            ' The D^0 row fills B5's four inputs: coefficient 1 raw, then coefficients 2, 3 and 4
            ' times s, s^2 and s^3.
            Block.CreateLink(B61.OutputPorts("Output"), B5.InputPorts("Input1"))
            Block.CreateLink(B373.OutputPorts("Output"), B5.InputPorts("Input2"))
            Block.CreateLink(B378.OutputPorts("Output"), B373.InputPorts("Input1"))
            ' From here on, each adder's Input1 carries the running total of the earlier rows.
            ' Inputs 2 to 5 take the four terms of the new row, in order of s^0 to s^3.
            Block.CreateLink(B5.OutputPorts("Output"), B15.InputPorts("Input1"))
            Block.CreateLink(B13.OutputPorts("Output"), B7.InputPorts("Input1"))
            Block.CreateLink(B7.OutputPorts("Output"), B5.InputPorts("Input3"))
            Block.CreateLink(B8.OutputPorts("Output"), B14.InputPorts("Input1"))
            ' B20 multiplies coefficient 5 by the raw damper position, which enters Input1 from
            ' the exported input.
            Block.CreateLink(B10.OutputPorts("Output"), B20.InputPorts("Input2"))
            Block.CreateLink(B14.OutputPorts("Output"), B5.InputPorts("Input4"))
            ' The running total passes from the D^1 adder into the D^2 adder.
            Block.CreateLink(B15.OutputPorts("Output"), B31.InputPorts("Input1"))
            Block.CreateLink(B17.OutputPorts("Output"), B23.InputPorts("Input2"))
            ' B18's s^2 output reaches the s^2 multiplier of every row: B7, B25, B45, B90, B107,
            ' B120 and B103.
            Block.CreateLink(B18.OutputPorts("Output"), B7.InputPorts("Input2"))
            Block.CreateLink(B18.OutputPorts("Output"), B25.InputPorts("Input2"))
            Block.CreateLink(B18.OutputPorts("Output"), B45.InputPorts("Input2"))
            Block.CreateLink(B18.OutputPorts("Output"), B90.InputPorts("Input2"))
            Block.CreateLink(B18.OutputPorts("Output"), B107.InputPorts("Input2"))
            Block.CreateLink(B18.OutputPorts("Output"), B120.InputPorts("Input2"))
            Block.CreateLink(B18.OutputPorts("Output"), B103.InputPorts("Input2"))
            Block.CreateLink(B20.OutputPorts("Output"), B15.InputPorts("Input2"))
            Block.CreateLink(B21.OutputPorts("Output"), B30.InputPorts("Input2"))
            ' Each Power block gets its exponent from a constant linked to its Exponent port.
            ' Changing that constant changes which power the block computes.
            Block.CreateLink(B19.OutputPorts("Output"), B18.InputPorts("Exponent"))
            Block.CreateLink(B23.OutputPorts("Output"), B15.InputPorts("Input3"))
            Block.CreateLink(B58.OutputPorts("Output"), B26.InputPorts("Input2"))
            Block.CreateLink(B35.OutputPorts("Output"), B29.InputPorts("Exponent"))
            ' B23 multiplies D·s by coefficient 6. Here the coefficient is applied last, unlike in
            ' the D^2 to D^6 rows.
            Block.CreateLink(B27.OutputPorts("Output"), B23.InputPorts("Input1"))
            Block.CreateLink(B28.OutputPorts("Output"), B43.InputPorts("Input1"))
            ' B29's s^3 output reaches the s^3 multiplier of every row: B14, B33, B65, B87, B108,
            ' B121 and B112.
            Block.CreateLink(B29.OutputPorts("Output"), B14.InputPorts("Input2"))
            Block.CreateLink(B29.OutputPorts("Output"), B33.InputPorts("Input2"))
            Block.CreateLink(B29.OutputPorts("Output"), B65.InputPorts("Input2"))
            Block.CreateLink(B29.OutputPorts("Output"), B87.InputPorts("Input2"))
            Block.CreateLink(B29.OutputPorts("Output"), B108.InputPorts("Input2"))
            Block.CreateLink(B29.OutputPorts("Output"), B121.InputPorts("Input2"))
            Block.CreateLink(B29.OutputPorts("Output"), B112.InputPorts("Input2"))
            Block.CreateLink(B30.OutputPorts("Output"), B15.InputPorts("Input4"))
            Block.CreateLink(B32.OutputPorts("Output"), B44.InputPorts("Input1"))
            ' B30 multiplies D·s^2 from B25 by coefficient 7 from B21.
            Block.CreateLink(B25.OutputPorts("Output"), B30.InputPorts("Input1"))
            Block.CreateLink(B34.OutputPorts("Output"), B48.InputPorts("Input1"))
            Block.CreateLink(B26.OutputPorts("Output"), B15.InputPorts("Input5"))
            Block.CreateLink(B33.OutputPorts("Output"), B26.InputPorts("Input1"))
            Block.CreateLink(B37.OutputPorts("Output"), B67.InputPorts("Input1"))
            Block.CreateLink(B39.OutputPorts("Output"), B77.InputPorts("Input1"))
            Block.CreateLink(B43.OutputPorts("Output"), B31.InputPorts("Input2"))
            ' The running total passes from the D^2 adder into the D^3 adder.
            Block.CreateLink(B31.OutputPorts("Output"), B74.InputPorts("Input1"))
            Block.CreateLink(B46.OutputPorts("Output"), B83.InputPorts("Input1"))
            Block.CreateLink(B42.OutputPorts("Output"), B31.InputPorts("Input3"))
            Block.CreateLink(B52.OutputPorts("Output"), B92.InputPorts("Input1"))
            Block.CreateLink(B44.OutputPorts("Output"), B42.InputPorts("Input1"))
            Block.CreateLink(B57.OutputPorts("Output"), B97.InputPorts("Input1"))
            Block.CreateLink(B45.OutputPorts("Output"), B31.InputPorts("Input4"))
            ' D^2 from B47 reaches all four D^2 terms. B43 uses it on its own, while B44, B48 and
            ' B67 scale it by coefficients 10 to 12.
            Block.CreateLink(B47.OutputPorts("Output"), B43.InputPorts("Input2"))
            Block.CreateLink(B47.OutputPorts("Output"), B44.InputPorts("Input2"))
            Block.CreateLink(B47.OutputPorts("Output"), B48.InputPorts("Input2"))
            Block.CreateLink(B47.OutputPorts("Output"), B67.InputPorts("Input2"))
            Block.CreateLink(B55.OutputPorts("Output"), B3.InputPorts("Input1"))
            Block.CreateLink(B48.OutputPorts("Output"), B45.InputPorts("Input1"))
            Block.CreateLink(B54.OutputPorts("Output"), B47.InputPorts("Exponent"))
            Block.CreateLink(B65.OutputPorts("Output"), B31.InputPorts("Input5"))
            Block.CreateLink(B64.OutputPorts("Output"), B113.InputPorts("Input1"))
            Block.CreateLink(B67.OutputPorts("Output"), B65.InputPorts("Input1"))
            Block.CreateLink(B66.OutputPorts("Output"), B114.InputPorts("Input1"))
            ' D^3 from B69 reaches all four D^3 terms. B77 uses it with coefficient 13 only, and
            ' B83, B92 and B97 scale it before s is applied.
            Block.CreateLink(B69.OutputPorts("Output"), B77.InputPorts("Input2"))
            Block.CreateLink(B69.OutputPorts("Output"), B83.InputPorts("Input2"))
            Block.CreateLink(B69.OutputPorts("Output"), B92.InputPorts("Input2"))
            Block.CreateLink(B69.OutputPorts("Output"), B97.InputPorts("Input2"))
            Block.CreateLink(B75.OutputPorts("Output"), B105.InputPorts("Input1"))
            Block.CreateLink(B77.OutputPorts("Output"), B74.InputPorts("Input2"))
            Block.CreateLink(B78.OutputPorts("Output"), B69.InputPorts("Exponent"))
            Block.CreateLink(B73.OutputPorts("Output"), B115.InputPorts("Input1"))
            Block.CreateLink(B79.OutputPorts("Output"), B74.InputPorts("Input3"))
            ' The running total passes from the D^3 adder into the D^4 adder.
            Block.CreateLink(B74.OutputPorts("Output"), B4.InputPorts("Input1"))
            ' D^4 from B82 is shared by B3 (coefficient 17 alone) and by B113, B114 and B105
            ' (coefficients 18 to 20).
            Block.CreateLink(B82.OutputPorts("Output"), B3.InputPorts("Input2"))
            Block.CreateLink(B82.OutputPorts("Output"), B113.InputPorts("Input2"))
            Block.CreateLink(B82.OutputPorts("Output"), B114.InputPorts("Input2"))
            Block.CreateLink(B82.OutputPorts("Output"), B105.InputPorts("Input2"))
            Block.CreateLink(B81.OutputPorts("Output"), B116.InputPorts("Input1"))
            Block.CreateLink(B83.OutputPorts("Output"), B79.InputPorts("Input1"))
            Block.CreateLink(B85.OutputPorts("Output"), B82.InputPorts("Exponent"))
            Block.CreateLink(B90.OutputPorts("Output"), B74.InputPorts("Input4"))
            Block.CreateLink(B86.OutputPorts("Output"), B117.InputPorts("Input1"))
            Block.CreateLink(B92.OutputPorts("Output"), B90.InputPorts("Input1"))
            Block.CreateLink(B91.OutputPorts("Output"), B118.InputPorts("Input1"))
            ' D^5 from B93 is shared by B115 (coefficient 21 alone) and by B116, B117 and B118
            ' (coefficients 22 to 24).
            Block.CreateLink(B93.OutputPorts("Output"), B115.InputPorts("Input2"))
            Block.CreateLink(B93.OutputPorts("Output"), B116.InputPorts("Input2"))
            Block.CreateLink(B93.OutputPorts("Output"), B117.InputPorts("Input2"))
            Block.CreateLink(B93.OutputPorts("Output"), B118.InputPorts("Input2"))
            Block.CreateLink(B87.OutputPorts("Output"), B74.InputPorts("Input5"))
            Block.CreateLink(B88.OutputPorts("Output"), B111.InputPorts("Input1"))
            Block.CreateLink(B80.OutputPorts("Output"), B93.InputPorts("Exponent"))
            Block.CreateLink(B97.OutputPorts("Output"), B87.InputPorts("Input1"))
            ' D^6 from B96 is shared by B111 (coefficient 25 alone) and by B104, B106 and B98
            ' (coefficients 26 to 28).
            Block.CreateLink(B96.OutputPorts("Output"), B111.InputPorts("Input2"))
            Block.CreateLink(B96.OutputPorts("Output"), B106.InputPorts("Input2"))
            Block.CreateLink(B96.OutputPorts("Output"), B98.InputPorts("Input2"))
            Block.CreateLink(B96.OutputPorts("Output"), B104.InputPorts("Input2"))
            Block.CreateLink(B94.OutputPorts("Output"), B104.InputPorts("Input1"))
            Block.CreateLink(B56.OutputPorts("Output"), B96.InputPorts("Exponent"))
            Block.CreateLink(B59.OutputPorts("Output"), B106.InputPorts("Input1"))
            Block.CreateLink(B3.OutputPorts("Output"), B4.InputPorts("Input2"))
            Block.CreateLink(B2.OutputPorts("Output"), B4.InputPorts("Input3"))
            Block.CreateLink(B63.OutputPorts("Output"), B98.InputPorts("Input1"))
            ' B4's total goes into the D^6 adder B110, and B110's total then goes into the D^5
            ' adder B101. The final sum is the same as if the rows were in power order.
            Block.CreateLink(B4.OutputPorts("Output"), B110.InputPorts("Input1"))
            Block.CreateLink(B113.OutputPorts("Output"), B2.InputPorts("Input1"))
            Block.CreateLink(B107.OutputPorts("Output"), B4.InputPorts("Input4"))
            Block.CreateLink(B114.OutputPorts("Output"), B107.InputPorts("Input1"))
            Block.CreateLink(B111.OutputPorts("Output"), B110.InputPorts("Input2"))
            Block.CreateLink(B109.OutputPorts("Output"), B110.InputPorts("Input3"))
            Block.CreateLink(B108.OutputPorts("Output"), B4.InputPorts("Input5"))
            ' For example, at D = 1 and s = 1 the rows sum to about 142.73071 − 50.85149 + 5.10678
            ' − 0.18147 + 0.00327 − 0.00003 + 0.00000008 ≈ 96.80777. That value arrives at B101.
            Block.CreateLink(B110.OutputPorts("Output"), B101.InputPorts("Input1"))
            Block.CreateLink(B105.OutputPorts("Output"), B108.InputPorts("Input1"))
            Block.CreateLink(B104.OutputPorts("Output"), B109.InputPorts("Input1"))
            Block.CreateLink(B103.OutputPorts("Output"), B110.InputPorts("Input4"))
            Block.CreateLink(B106.OutputPorts("Output"), B103.InputPorts("Input1"))
            Block.CreateLink(B115.OutputPorts("Output"), B101.InputPorts("Input2"))
            Block.CreateLink(B112.OutputPorts("Output"), B110.InputPorts("Input5"))
            Block.CreateLink(B102.OutputPorts("Output"), B101.InputPorts("Input3"))
            ' The finished polynomial goes both to the comparison and to Input0 of the
            ' multiplexer. The comparison only decides the choice and never changes the value
            ' passed through.
            Block.CreateLink(B101.OutputPorts("Output"), B124.InputPorts("Input1"))
            Block.CreateLink(B101.OutputPorts("Output"), B123.InputPorts("Input0"))
            Block.CreateLink(B98.OutputPorts("Output"), B112.InputPorts("Input1"))
            Block.CreateLink(B116.OutputPorts("Output"), B102.InputPorts("Input1"))
            Block.CreateLink(B120.OutputPorts("Output"), B101.InputPorts("Input4"))
            Block.CreateLink(B117.OutputPorts("Output"), B120.InputPorts("Input1"))
            Block.CreateLink(B121.OutputPorts("Output"), B101.InputPorts("Input5"))
            Block.CreateLink(B118.OutputPorts("Output"), B121.InputPorts("Input1"))
            ' The multiplexer's choice is the block's only output, so every value leaving the
            ' block passes through this selection.
            Block.CreateLink(B123.OutputPorts("Output"), Me.OutputPorts("Airflow Calculation"))
            ' A true comparison selects Input1, which is B125. The output is therefore the
            ' polynomial, or B125 when the polynomial falls below it, which acts like a lower
            ' bound.
            Block.CreateLink(B124.OutputPorts("Output"), B123.InputPorts("Select"))
            ' Because one constant sets both the threshold and the replacement, the output never
            ' drops below B125's value.
            Block.CreateLink(B125.OutputPorts("Output"), B124.InputPorts("Input2"))
            Block.CreateLink(B125.OutputPorts("Output"), B123.InputPorts("Input1"))

            ' Velocity Pressure feeds only B1. Every pressure factor in the polynomial is a power
            ' of its square root.
            Block.CreateLink(Me.InputPorts("Velocity Pressure"), B1.InputPorts("Input"))
            ' The damper position feeds nine blocks. Four are the D^1 multipliers B20, B27, B25
            ' and B33, and five are the Power blocks B47, B69, B82, B93 and B96, which form D^2
            ' through D^6.
            Block.CreateLink(Me.InputPorts("Damper Position"), B20.InputPorts("Input1"))
            Block.CreateLink(Me.InputPorts("Damper Position"), B27.InputPorts("Input1"))
            Block.CreateLink(Me.InputPorts("Damper Position"), B25.InputPorts("Input1"))
            Block.CreateLink(Me.InputPorts("Damper Position"), B33.InputPorts("Input1"))
            Block.CreateLink(Me.InputPorts("Damper Position"), B47.InputPorts("Input"))
            Block.CreateLink(Me.InputPorts("Damper Position"), B96.InputPorts("Input"))
            Block.CreateLink(Me.InputPorts("Damper Position"), B93.InputPorts("Input"))
            Block.CreateLink(Me.InputPorts("Damper Position"), B69.InputPorts("Input"))
            Block.CreateLink(Me.InputPorts("Damper Position"), B82.InputPorts("Input"))


        End With
    End Sub


End Class
