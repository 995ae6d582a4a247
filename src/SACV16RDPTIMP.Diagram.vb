' Turns two numeric inputs, velocity pressure and damper position, into one airflow value by
' building a fixed dataflow graph of constant, square root, power, multiply and add blocks inside
' a composite block. Velocity pressure goes through one square root. That root and the damper
' position are then raised to powers, scaled by fitted coefficients and gathered through a chain
' of seven adders into a single polynomial sum. A comparator and a multiplexer replace any sum
' below a threshold constant with that constant before the value reaches the exported output.
' CreateBlocks works in four passes: declare the shapes, set values and bounds, add every shape to
' Shapes, then draw the links, with all adds done before the first link is created.
Imports System.Drawing
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks

Partial Public Class SACV16RDPTIMP
    Inherits CompositeBlock

    ''' <summary>
    ''' Builds the airflow graph. With s = square root of velocity pressure and d = damper position,
    ''' the output is the sum over i = 0..6 and j = 0..3 of c(4i+j+1) * d^i * s^j. The coefficient
    ''' labelled n is c(n), 28 in all. Any sum below Constant36 is replaced by Constant36.
    ''' </summary>
    Public Sub CreateBlocks()

        ' The page must enclose every bound set below. The lowest shape, Constant36, ends at y =
        ' 1692, and Multiplexer1 reaches x = 1056, so shrinking either dimension cuts them off.
        Me.PageSize = New Size(1100, 1700)

        ' SqRoot1 is the only source of s. Its output reaches Power1 and Power2, which make s^2
        ' and s^3, and seven multipliers that each supply the single factor s to the j=1 term of
        ' one d row. Any change to how velocity pressure is conditioned therefore has to happen
        ' before this block so that every s term sees it.
        Dim SqRoot1 As New SquareRoot
        ' Text1 to Text28 are labels only, with no links. Each sits 24 px above its coefficient
        ' constant and numbers it in the c(4i+j+1) order, so label 21 marks Constant25, not
        ' Constant21.
        Dim Text1 As New TextShape
        ' Constant1 holds c1, the i=0, j=0 term. It is the only coefficient wired straight into an
        ' adder (Add1.Input1) with no multiplier, because both of its powers are zero.
        Dim Constant1 As New InternalConstantNumeric
        Dim Text2 As New TextShape
        ' Multiply1 forms c2 * s, taking Constant2 on Input1 and SqRoot1 on Input2.
        Dim Multiply1 As New Multiply
        Dim Constant2 As New InternalConstantNumeric
        Dim Text3 As New TextShape
        ' Add1 heads the adder chain and is the only adder wired with four inputs, all from row
        ' i=0: c1, c2*s, c3*s^2 and c4*s^3. Every later adder takes the previous adder's output on
        ' Input1 and one row of four terms on Input2 to Input5.
        Dim Add1 As New Add
        Dim Constant3 As New InternalConstantNumeric
        Dim Text4 As New TextShape
        Dim Multiply2 As New Multiply
        Dim Constant4 As New InternalConstantNumeric
        Dim Text5 As New TextShape
        Dim Constant5 As New InternalConstantNumeric
        Dim Multiply3 As New Multiply
        ' Add2 adds row i=1, where d enters with exponent 1 straight from the input port. The term
        ' c5*d comes through Multiply4, and c6, c7 and c8 come through the pairs
        ' Multiply6/Multiply5, Multiply8/Multiply7 and Multiply10/Multiply9. In each pair the
        ' first block forms d times a power of s and the second applies the coefficient.
        Dim Add2 As New Add
        Dim Text6 As New TextShape
        Dim Constant6 As New InternalConstantNumeric
        ' Power1 raises s to Constant8, giving s^2. Its output is shared by seven multipliers, the
        ' j=2 term of each of the seven rows, so changing its exponent changes the meaning of
        ' every coefficient with j=2 at once.
        Dim Power1 As New Power
        Dim Text7 As New TextShape
        Dim Multiply4 As New Multiply
        Dim Constant7 As New InternalConstantNumeric
        ' Constant8 is an exponent, like Constant10, 20, 24, 27, 31 and 33. None of them carries a
        ' label or counts among the 28 coefficients, and that is why the coefficient constants
        ' skip those numbers.
        Dim Constant8 As New InternalConstantNumeric
        Dim Text8 As New TextShape
        Dim Multiply5 As New Multiply
        Dim Constant9 As New InternalConstantNumeric
        Dim Constant10 As New InternalConstantNumeric
        Dim Text9 As New TextShape
        Dim Multiply6 As New Multiply
        Dim Constant11 As New InternalConstantNumeric
        ' Power2 raises s to Constant10, giving s^3, and feeds seven multipliers, one j=3 term per
        ' row.
        Dim Power2 As New Power
        Dim Text10 As New TextShape
        Dim Multiply7 As New Multiply
        Dim Constant12 As New InternalConstantNumeric
        Dim Multiply8 As New Multiply
        Dim Text11 As New TextShape
        Dim Constant13 As New InternalConstantNumeric
        Dim Multiply9 As New Multiply
        Dim Text12 As New TextShape
        Dim Multiply10 As New Multiply
        Dim Constant14 As New InternalConstantNumeric
        Dim Text13 As New TextShape
        Dim Constant15 As New InternalConstantNumeric
        Dim Text14 As New TextShape
        Dim Multiply11 As New Multiply
        ' Add3 adds row i=2. From this row on, each term is built coefficient first: the
        ' coefficient times a power of d, then that product times s, s^2 or s^3. Row i=1 works the
        ' other way round and multiplies d by the s power before applying the coefficient.
        Dim Add3 As New Add
        Dim Constant16 As New InternalConstantNumeric
        Dim Text15 As New TextShape
        Dim Multiply12 As New Multiply
        Dim Constant17 As New InternalConstantNumeric
        Dim Text16 As New TextShape
        Dim Multiply13 As New Multiply
        Dim Constant18 As New InternalConstantNumeric
        Dim Multiply14 As New Multiply
        Dim Text17 As New TextShape
        ' Power3 squares d using its own exponent constant, Constant20, which is separate from
        ' Constant8. Editing one of them therefore changes only the s terms or only the d terms.
        Dim Power3 As New Power
        Dim Constant19 As New InternalConstantNumeric
        Dim Multiply15 As New Multiply
        Dim Text18 As New TextShape
        Dim Constant20 As New InternalConstantNumeric
        Dim Multiply16 As New Multiply
        Dim Constant21 As New InternalConstantNumeric
        Dim Text19 As New TextShape
        Dim Multiply17 As New Multiply
        Dim Constant22 As New InternalConstantNumeric
        Dim Text20 As New TextShape
        ' Power4 raises d to Constant24, giving d^3, and feeds the four coefficient multipliers of
        ' row i=3: Multiply18, Multiply20, Multiply22 and Multiply24.
        Dim Power4 As New Power
        Dim Constant23 As New InternalConstantNumeric
        Dim Text21 As New TextShape
        Dim Multiply18 As New Multiply
        Dim Constant24 As New InternalConstantNumeric
        Dim Constant25 As New InternalConstantNumeric
        Dim Multiply19 As New Multiply
        ' Add4 adds row i=3. It takes c13*d^3 directly, plus c14, c15 and c16, each times d^3 and
        ' then times s, s^2 or s^3 respectively.
        Dim Add4 As New Add
        Dim Text22 As New TextShape
        ' Power5 raises d to Constant27, giving d^4 for row i=4 through Multiply25, Multiply27,
        ' Multiply29 and Multiply33.
        Dim Power5 As New Power
        Dim Constant26 As New InternalConstantNumeric
        Dim Multiply20 As New Multiply
        Dim Text23 As New TextShape
        Dim Constant27 As New InternalConstantNumeric
        Dim Multiply21 As New Multiply
        Dim Constant28 As New InternalConstantNumeric
        Dim Text24 As New TextShape
        Dim Multiply22 As New Multiply
        Dim Constant29 As New InternalConstantNumeric
        ' Power6 raises d to Constant31, giving d^5 for row i=5 through Multiply37, Multiply41,
        ' Multiply43 and Multiply45.
        Dim Power6 As New Power
        Dim Text25 As New TextShape
        Dim Multiply23 As New Multiply
        Dim Constant30 As New InternalConstantNumeric
        Dim Constant31 As New InternalConstantNumeric
        Dim Text26 As New TextShape
        Dim Multiply24 As New Multiply
        ' Power7 raises d to Constant33, giving d^6 for row i=6 through Multiply30, Multiply34,
        ' Multiply36 and Multiply40.
        Dim Power7 As New Power
        Dim Constant32 As New InternalConstantNumeric
        Dim Text27 As New TextShape
        Dim Constant33 As New InternalConstantNumeric
        Dim Constant34 As New InternalConstantNumeric
        Dim Multiply25 As New Multiply
        Dim Text28 As New TextShape
        Dim Multiply26 As New Multiply
        Dim Constant35 As New InternalConstantNumeric
        ' Add5 adds row i=4 on top of the running total from Add4.
        Dim Add5 As New Add
        Dim Multiply27 As New Multiply
        Dim Multiply28 As New Multiply
        Dim Multiply29 As New Multiply
        Dim Multiply30 As New Multiply
        Dim Multiply31 As New Multiply
        Dim Multiply32 As New Multiply
        ' Add6 collects the d^6 row (i=6) and Add7 the d^5 row (i=5), so the rows join the chain
        ' out of numeric order. Only the grouping of the terms changes; the final total is still
        ' the sum over all 28 terms.
        Dim Add6 As New Add
        Dim Multiply33 As New Multiply
        Dim Multiply34 As New Multiply
        Dim Multiply35 As New Multiply
        Dim Multiply36 As New Multiply
        Dim Multiply37 As New Multiply
        Dim Multiply38 As New Multiply
        Dim Multiply39 As New Multiply
        ' Add7 is the last adder. Its output is the complete polynomial, before the comparison
        ' against Constant36.
        Dim Add7 As New Add
        Dim Multiply40 As New Multiply
        Dim Multiply41 As New Multiply
        Dim Multiply42 As New Multiply
        Dim Multiply43 As New Multiply
        Dim Multiply44 As New Multiply
        Dim Multiply45 As New Multiply
        ' Multiplexer1 and LessThan1 take no part in the polynomial. They act only on Add7's
        ' finished sum.
        Dim Multiplexer1 As New Multiplexer
        Dim LessThan1 As New LessThan
        ' Constant36 is not one of the 28 labelled coefficients. It serves both as the threshold
        ' and as the substitute value.
        Dim Constant36 As New InternalConstantNumeric

        ' These port names are looked up again by string in the Me.InputPorts links at the end of
        ' the method, so a rename must change both places. The points only place the port markers
        ' on the page.
        Me.CreateExportedInput("Velocity Pressure", PortType.Numeric, New Point(60, 12))
        Me.CreateExportedInput("Damper Position", PortType.Numeric, New Point(60, 36))
        ' The name "Airflow Calculation" must match the Me.OutputPorts lookup on the link from
        ' Multiplexer1.
        Me.CreateExportedOutput("Airflow Calculation", PortType.Numeric, New Point(996, 1380))

        ' Bounds give each shape's position and size on the page. Coefficients sit in a column at
        ' x = 12, exponents at x = 132 to 156, powers near x = 240 to 276, multipliers at x = 444
        ' and 600, adders near x = 648 to 780, and the selection blocks to the right of them.
        SqRoot1.Bounds = New Rectangle(576, 84, 96, 48)
        Text1.CornerStyle = CornerStyle.Square
        Text1.Text = "1"
        Text1.Alignment = HorizontalAlignment.Center
        Text1.BorderVisible = True
        Text1.Font = New Font("Arial", 16, FontStyle.Regular)
        ' Each label and constant pair repeats on a 36 px pitch (label at y, constant at y + 24).
        ' Inserting a coefficient means shifting every later label and constant down by 36 px.
        Text1.Bounds = New Rectangle(12, 120, 48, 26)
        ' With both inputs at 0, s = 0 and every term other than c1 carries a factor of s or d.
        ' The sum is then exactly c1 = 2.380929, which is compared against Constant36 like any
        ' other sum.
        Constant1.SingleValue = 2.380929
        Constant1.Bounds = New Rectangle(12, 144, 96, 12)
        Text2.CornerStyle = CornerStyle.Square
        Text2.Text = "2"
        Text2.Alignment = HorizontalAlignment.Center
        Text2.BorderVisible = True
        Text2.Font = New Font("Arial", 16, FontStyle.Regular)
        Text2.Bounds = New Rectangle(12, 156, 48, 26)
        Multiply1.Bounds = New Rectangle(444, 168, 96, 60)
        ' Worked example for row i=0: with damper position 0 and velocity pressure 4, s = 2 and
        ' only row i=0 survives. The sum is 2.380929 + (-16.65776 * 2) + (32.48442 * 4) +
        ' (-12.12455 * 8) = 2.380929 - 33.31552 + 129.93768 - 96.9964 = 2.006689.
        Constant2.SingleValue = -16.65776
        Constant2.Bounds = New Rectangle(12, 180, 96, 12)
        Text3.CornerStyle = CornerStyle.Square
        Text3.Text = "3"
        Text3.Alignment = HorizontalAlignment.Center
        Text3.BorderVisible = True
        Text3.Font = New Font("Arial", 16, FontStyle.Regular)
        Text3.Bounds = New Rectangle(12, 192, 48, 26)
        Add1.Bounds = New Rectangle(648, 204, 96, 84)
        Constant3.SingleValue = 32.48442
        Constant3.Bounds = New Rectangle(12, 216, 96, 12)
        Text4.CornerStyle = CornerStyle.Square
        Text4.Text = "4"
        Text4.Alignment = HorizontalAlignment.Center
        Text4.BorderVisible = True
        Text4.Font = New Font("Arial", 16, FontStyle.Regular)
        Text4.Bounds = New Rectangle(12, 228, 48, 26)
        Multiply2.Bounds = New Rectangle(444, 228, 96, 60)
        Constant4.SingleValue = -12.12455
        Constant4.Bounds = New Rectangle(12, 252, 96, 12)
        Text5.CornerStyle = CornerStyle.Square
        Text5.Text = "5"
        Text5.Alignment = HorizontalAlignment.Center
        Text5.BorderVisible = True
        Text5.Font = New Font("Arial", 16, FontStyle.Regular)
        Text5.Bounds = New Rectangle(12, 264, 48, 26)
        ' At s = 1 and d = 1 every term equals its bare coefficient. Add1 gives 2.380929 -
        ' 16.65776 + 32.48442 - 12.12455 = 6.083039, row i=1 adds 0.004961982 + 4.93837 + 5.899531
        ' - 5.741876 = 5.100986982, and Add2 passes about 11.184026 on to Add3.
        Constant5.SingleValue = 0.004961982
        Constant5.Bounds = New Rectangle(12, 288, 96, 12)
        Multiply3.Bounds = New Rectangle(444, 288, 96, 60)
        Add2.Bounds = New Rectangle(780, 288, 96, 96)
        Text6.CornerStyle = CornerStyle.Square
        Text6.Text = "6"
        Text6.Alignment = HorizontalAlignment.Center
        Text6.BorderVisible = True
        Text6.Font = New Font("Arial", 16, FontStyle.Regular)
        Text6.Bounds = New Rectangle(12, 300, 48, 26)
        Constant6.SingleValue = 4.93837
        Constant6.Bounds = New Rectangle(12, 324, 96, 12)
        Power1.Bounds = New Rectangle(252, 324, 108, 60)
        Text7.CornerStyle = CornerStyle.Square
        Text7.Text = "7"
        Text7.Alignment = HorizontalAlignment.Center
        Text7.BorderVisible = True
        Text7.Font = New Font("Arial", 16, FontStyle.Regular)
        Text7.Bounds = New Rectangle(12, 336, 48, 26)
        Multiply4.Bounds = New Rectangle(444, 348, 96, 60)
        Constant7.SingleValue = 5.899531
        Constant7.Bounds = New Rectangle(12, 360, 96, 12)
        ' The value 2 here makes Power1 produce s^2. Since seven terms share Power1, this one
        ' constant fixes the s exponent of every j=2 coefficient.
        Constant8.SingleValue = 2
        Constant8.Bounds = New Rectangle(132, 360, 96, 12)
        Text8.CornerStyle = CornerStyle.Square
        Text8.Text = "8"
        Text8.Alignment = HorizontalAlignment.Center
        Text8.BorderVisible = True
        Text8.Font = New Font("Arial", 16, FontStyle.Regular)
        Text8.Bounds = New Rectangle(12, 372, 48, 26)
        Multiply5.Bounds = New Rectangle(600, 384, 96, 60)
        Constant9.SingleValue = -5.741876
        Constant9.Bounds = New Rectangle(12, 396, 96, 12)
        Constant10.SingleValue = 3
        Constant10.Bounds = New Rectangle(132, 396, 96, 12)
        Text9.CornerStyle = CornerStyle.Square
        Text9.Text = "9"
        Text9.Alignment = HorizontalAlignment.Center
        Text9.BorderVisible = True
        Text9.Font = New Font("Arial", 16, FontStyle.Regular)
        Text9.Bounds = New Rectangle(12, 408, 48, 26)
        Multiply6.Bounds = New Rectangle(444, 408, 96, 60)
        ' Constant11 is c9, since 4*2 + 0 + 1 = 9 gives i=2, j=0. It multiplies d^2 in Multiply11,
        ' and that product goes straight to Add3.Input2 with no s factor.
        Constant11.SingleValue = -0.07017589
        Constant11.Bounds = New Rectangle(12, 432, 96, 12)
        Power2.Bounds = New Rectangle(240, 432, 108, 60)
        Text10.CornerStyle = CornerStyle.Square
        Text10.Text = "10"
        Text10.Alignment = HorizontalAlignment.Center
        Text10.BorderVisible = True
        Text10.Font = New Font("Arial", 16, FontStyle.Regular)
        Text10.Bounds = New Rectangle(12, 444, 48, 26)
        Multiply7.Bounds = New Rectangle(600, 444, 96, 60)
        ' Constant12 is c10 (i=2, j=1). Multiply13 multiplies it by d^2, and Multiply12 then
        ' multiplies that product by s.
        Constant12.SingleValue = 0.2670155
        Constant12.Bounds = New Rectangle(12, 468, 96, 12)
        Multiply8.Bounds = New Rectangle(444, 468, 96, 60)
        Text11.CornerStyle = CornerStyle.Square
        Text11.Text = "11"
        Text11.Alignment = HorizontalAlignment.Center
        Text11.BorderVisible = True
        Text11.Font = New Font("Arial", 16, FontStyle.Regular)
        Text11.Bounds = New Rectangle(12, 480, 48, 26)
        Constant13.SingleValue = -1.909047
        Constant13.Bounds = New Rectangle(12, 504, 96, 12)
        Multiply9.Bounds = New Rectangle(600, 504, 96, 60)
        Text12.CornerStyle = CornerStyle.Square
        Text12.Text = "12"
        Text12.Alignment = HorizontalAlignment.Center
        Text12.BorderVisible = True
        Text12.Font = New Font("Arial", 16, FontStyle.Regular)
        Text12.Bounds = New Rectangle(12, 516, 48, 26)
        Multiply10.Bounds = New Rectangle(444, 528, 96, 60)
        Constant14.SingleValue = 1.29145
        Constant14.Bounds = New Rectangle(12, 540, 96, 12)
        Text13.CornerStyle = CornerStyle.Square
        Text13.Text = "13"
        Text13.Alignment = HorizontalAlignment.Center
        Text13.BorderVisible = True
        Text13.Font = New Font("Arial", 16, FontStyle.Regular)
        Text13.Bounds = New Rectangle(12, 552, 48, 26)
        Constant15.SingleValue = 0.005649658
        Constant15.Bounds = New Rectangle(12, 576, 96, 12)
        Text14.CornerStyle = CornerStyle.Square
        Text14.Text = "14"
        Text14.Alignment = HorizontalAlignment.Center
        Text14.BorderVisible = True
        Text14.Font = New Font("Arial", 16, FontStyle.Regular)
        Text14.Bounds = New Rectangle(12, 588, 48, 26)
        Multiply11.Bounds = New Rectangle(444, 600, 96, 60)
        Add3.Bounds = New Rectangle(756, 600, 96, 96)
        Constant16.SingleValue = -0.02626923
        Constant16.Bounds = New Rectangle(12, 612, 96, 12)
        Text15.CornerStyle = CornerStyle.Square
        Text15.Text = "15"
        Text15.Alignment = HorizontalAlignment.Center
        Text15.BorderVisible = True
        Text15.Font = New Font("Arial", 16, FontStyle.Regular)
        Text15.Bounds = New Rectangle(12, 624, 48, 26)
        Multiply12.Bounds = New Rectangle(600, 624, 96, 60)
        Constant17.SingleValue = 0.1288241
        Constant17.Bounds = New Rectangle(12, 648, 96, 12)
        Text16.CornerStyle = CornerStyle.Square
        Text16.Text = "16"
        Text16.Alignment = HorizontalAlignment.Center
        Text16.BorderVisible = True
        Text16.Font = New Font("Arial", 16, FontStyle.Regular)
        Text16.Bounds = New Rectangle(12, 660, 48, 26)
        Multiply13.Bounds = New Rectangle(444, 660, 96, 60)
        Constant18.SingleValue = -0.078756
        Constant18.Bounds = New Rectangle(12, 684, 96, 12)
        Multiply14.Bounds = New Rectangle(600, 684, 96, 60)
        Text17.CornerStyle = CornerStyle.Square
        Text17.Text = "17"
        Text17.Alignment = HorizontalAlignment.Center
        Text17.BorderVisible = True
        Text17.Font = New Font("Arial", 16, FontStyle.Regular)
        Text17.Bounds = New Rectangle(12, 696, 48, 26)
        Power3.Bounds = New Rectangle(252, 696, 108, 60)
        ' Constant19 is c17 (4*4 + 0 + 1, so i=4, j=0). Multiply25 multiplies it by d^4, and the
        ' product goes directly to Add5.Input2.
        Constant19.SingleValue = -0.000159971
        Constant19.Bounds = New Rectangle(12, 720, 96, 12)
        Multiply15.Bounds = New Rectangle(444, 720, 96, 60)
        Text18.CornerStyle = CornerStyle.Square
        Text18.Text = "18"
        Text18.Alignment = HorizontalAlignment.Center
        Text18.BorderVisible = True
        Text18.Font = New Font("Arial", 16, FontStyle.Regular)
        Text18.Bounds = New Rectangle(12, 732, 48, 26)
        Constant20.SingleValue = 2
        Constant20.Bounds = New Rectangle(132, 732, 96, 12)
        Multiply16.Bounds = New Rectangle(600, 744, 96, 60)
        Constant21.SingleValue = 0.001056268
        Constant21.Bounds = New Rectangle(12, 756, 96, 12)
        Text19.CornerStyle = CornerStyle.Square
        Text19.Text = "19"
        Text19.Alignment = HorizontalAlignment.Center
        Text19.BorderVisible = True
        Text19.Font = New Font("Arial", 16, FontStyle.Regular)
        Text19.Bounds = New Rectangle(12, 768, 48, 26)
        Multiply17.Bounds = New Rectangle(444, 780, 96, 60)
        Constant22.SingleValue = -0.003447913
        Constant22.Bounds = New Rectangle(12, 792, 96, 12)
        Text20.CornerStyle = CornerStyle.Square
        Text20.Text = "20"
        Text20.Alignment = HorizontalAlignment.Center
        Text20.BorderVisible = True
        Text20.Font = New Font("Arial", 16, FontStyle.Regular)
        Text20.Bounds = New Rectangle(12, 804, 48, 26)
        Power4.Bounds = New Rectangle(264, 816, 108, 60)
        Constant23.SingleValue = 0.00200346
        Constant23.Bounds = New Rectangle(12, 828, 96, 12)
        Text21.CornerStyle = CornerStyle.Square
        Text21.Text = "21"
        Text21.Alignment = HorizontalAlignment.Center
        Text21.BorderVisible = True
        Text21.Font = New Font("Arial", 16, FontStyle.Regular)
        Text21.Bounds = New Rectangle(12, 840, 48, 26)
        Multiply18.Bounds = New Rectangle(444, 840, 96, 60)
        ' Constant24 is the exponent 3 for Power4 (d^3). It sits at x = 144, beside the
        ' coefficient column and not in it.
        Constant24.SingleValue = 3
        Constant24.Bounds = New Rectangle(144, 852, 96, 12)
        ' Constant25 is c21, the d^5 term with no s factor. At d = 10, Power6 gives 100000, so
        ' this term contributes 100000 * 1.880683E-06 = 0.1880683.
        Constant25.SingleValue = 1.880683E-06
        Constant25.Bounds = New Rectangle(12, 864, 96, 12)
        Multiply19.Bounds = New Rectangle(600, 864, 96, 60)
        Add4.Bounds = New Rectangle(756, 864, 96, 96)
        Text22.CornerStyle = CornerStyle.Square
        Text22.Text = "22"
        Text22.Alignment = HorizontalAlignment.Center
        Text22.BorderVisible = True
        Text22.Font = New Font("Arial", 16, FontStyle.Regular)
        Text22.Bounds = New Rectangle(12, 876, 48, 26)
        Power5.Bounds = New Rectangle(264, 876, 108, 60)
        Constant26.SingleValue = -1.413711E-05
        Constant26.Bounds = New Rectangle(12, 900, 96, 12)
        Multiply20.Bounds = New Rectangle(444, 900, 96, 60)
        Text23.CornerStyle = CornerStyle.Square
        Text23.Text = "23"
        Text23.Alignment = HorizontalAlignment.Center
        Text23.BorderVisible = True
        Text23.Font = New Font("Arial", 16, FontStyle.Regular)
        Text23.Bounds = New Rectangle(12, 912, 48, 26)
        Constant27.SingleValue = 4
        Constant27.Bounds = New Rectangle(156, 912, 96, 12)
        Multiply21.Bounds = New Rectangle(600, 924, 96, 60)
        Constant28.SingleValue = 3.940074E-05
        Constant28.Bounds = New Rectangle(12, 936, 96, 12)
        Text24.CornerStyle = CornerStyle.Square
        Text24.Text = "24"
        Text24.Alignment = HorizontalAlignment.Center
        Text24.BorderVisible = True
        Text24.Font = New Font("Arial", 16, FontStyle.Regular)
        Text24.Bounds = New Rectangle(12, 948, 48, 26)
        Multiply22.Bounds = New Rectangle(444, 960, 96, 60)
        Constant29.SingleValue = -2.229167E-05
        Constant29.Bounds = New Rectangle(12, 972, 96, 12)
        Power6.Bounds = New Rectangle(276, 972, 108, 60)
        Text25.CornerStyle = CornerStyle.Square
        Text25.Text = "25"
        Text25.Alignment = HorizontalAlignment.Center
        Text25.BorderVisible = True
        Text25.Font = New Font("Arial", 16, FontStyle.Regular)
        Text25.Bounds = New Rectangle(12, 984, 48, 26)
        Multiply23.Bounds = New Rectangle(600, 984, 96, 60)
        ' Constant30 is c25 (i=6, j=0). At d = 10, Power7 gives 1000000, so Multiply30 yields
        ' 1000000 * -7.761317E-09 = -0.007761317 toward Add6.
        Constant30.SingleValue = -7.761317E-09
        Constant30.Bounds = New Rectangle(12, 1008, 96, 12)
        ' This value 5 makes Power6 produce d^5, and Constant33 below makes Power7 produce d^6.
        ' Each power is taken from d itself, so changing one exponent moves only that row.
        Constant31.SingleValue = 5
        Constant31.Bounds = New Rectangle(156, 1008, 96, 12)
        Text26.CornerStyle = CornerStyle.Square
        Text26.Text = "26"
        Text26.Alignment = HorizontalAlignment.Center
        Text26.BorderVisible = True
        Text26.Font = New Font("Arial", 16, FontStyle.Regular)
        Text26.Bounds = New Rectangle(12, 1020, 48, 26)
        Multiply24.Bounds = New Rectangle(444, 1020, 96, 60)
        Power7.Bounds = New Rectangle(276, 1032, 108, 60)
        Constant32.SingleValue = 6.161329E-08
        Constant32.Bounds = New Rectangle(12, 1044, 96, 12)
        Text27.CornerStyle = CornerStyle.Square
        Text27.Text = "27"
        Text27.Alignment = HorizontalAlignment.Center
        Text27.BorderVisible = True
        Text27.Font = New Font("Arial", 16, FontStyle.Regular)
        Text27.Bounds = New Rectangle(12, 1056, 48, 26)
        Constant33.SingleValue = 6
        Constant33.Bounds = New Rectangle(156, 1068, 96, 12)
        Constant34.SingleValue = -1.601369E-07
        Constant34.Bounds = New Rectangle(12, 1080, 96, 12)
        Multiply25.Bounds = New Rectangle(444, 1080, 96, 60)
        Text28.CornerStyle = CornerStyle.Square
        Text28.Text = "28"
        Text28.Alignment = HorizontalAlignment.Center
        Text28.BorderVisible = True
        Text28.Font = New Font("Arial", 16, FontStyle.Regular)
        Text28.Bounds = New Rectangle(12, 1092, 48, 26)
        Multiply26.Bounds = New Rectangle(600, 1104, 96, 60)
        Constant35.SingleValue = 8.925582E-08
        Constant35.Bounds = New Rectangle(12, 1116, 96, 12)
        Add5.Bounds = New Rectangle(780, 1128, 96, 96)
        Multiply27.Bounds = New Rectangle(444, 1140, 96, 60)
        Multiply28.Bounds = New Rectangle(600, 1164, 96, 60)
        Multiply29.Bounds = New Rectangle(444, 1200, 96, 60)
        ' The d^6 row multipliers sit apart from the rest: Multiply30, 34, 36 and 40 at x = 36,
        ' and Multiply31, 35 and 38 at x = 192, all below the coefficient column.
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
        ' Add7 sits at x = 780 with its top edge at y = 1344, placed before the selection blocks
        ' to its right.
        Add7.Bounds = New Rectangle(780, 1344, 96, 96)
        Multiply40.Bounds = New Rectangle(36, 1392, 96, 60)
        Multiply41.Bounds = New Rectangle(444, 1392, 96, 60)
        Multiply42.Bounds = New Rectangle(600, 1404, 96, 60)
        Multiply43.Bounds = New Rectangle(444, 1452, 96, 60)
        Multiply44.Bounds = New Rectangle(600, 1464, 96, 60)
        Multiply45.Bounds = New Rectangle(444, 1512, 96, 60)
        ' Multiplexer1 passes Input0, the polynomial, when its select is false. It passes Input1,
        ' Constant36, when the select is true.
        Multiplexer1.Bounds = New Rectangle(960, 1524, 96, 72)
        ' A strict comparison. A sum exactly equal to Constant36 goes through Input0, which gives
        ' the same value as the substitute.
        LessThan1.Bounds = New Rectangle(816, 1596, 120, 60)
        Constant36.Bounds = New Rectangle(636, 1680, 96, 12)

        ' Each shape declared above is added here, text labels included, and every add comes
        ' before the first CreateLink. The link section refers only to blocks in this list.
        Shapes.Add(SqRoot1)
        Shapes.Add(Text1)
        Shapes.Add(Constant1)
        Shapes.Add(Text2)
        Shapes.Add(Multiply1)
        Shapes.Add(Constant2)
        Shapes.Add(Text3)
        Shapes.Add(Add1)
        Shapes.Add(Constant3)
        Shapes.Add(Text4)
        Shapes.Add(Multiply2)
        Shapes.Add(Constant4)
        Shapes.Add(Text5)
        Shapes.Add(Constant5)
        Shapes.Add(Multiply3)
        Shapes.Add(Add2)
        Shapes.Add(Text6)
        Shapes.Add(Constant6)
        Shapes.Add(Power1)
        Shapes.Add(Text7)
        Shapes.Add(Multiply4)
        Shapes.Add(Constant7)
        Shapes.Add(Constant8)
        Shapes.Add(Text8)
        Shapes.Add(Multiply5)
        Shapes.Add(Constant9)
        Shapes.Add(Constant10)
        Shapes.Add(Text9)
        Shapes.Add(Multiply6)
        Shapes.Add(Constant11)
        Shapes.Add(Power2)
        Shapes.Add(Text10)
        Shapes.Add(Multiply7)
        Shapes.Add(Constant12)
        Shapes.Add(Multiply8)
        Shapes.Add(Text11)
        Shapes.Add(Constant13)
        Shapes.Add(Multiply9)
        Shapes.Add(Text12)
        Shapes.Add(Multiply10)
        Shapes.Add(Constant14)
        Shapes.Add(Text13)
        Shapes.Add(Constant15)
        Shapes.Add(Text14)
        Shapes.Add(Multiply11)
        Shapes.Add(Add3)
        Shapes.Add(Constant16)
        Shapes.Add(Text15)
        Shapes.Add(Multiply12)
        Shapes.Add(Constant17)
        Shapes.Add(Text16)
        Shapes.Add(Multiply13)
        Shapes.Add(Constant18)
        Shapes.Add(Multiply14)
        Shapes.Add(Text17)
        Shapes.Add(Power3)
        Shapes.Add(Constant19)
        Shapes.Add(Multiply15)
        Shapes.Add(Text18)
        Shapes.Add(Constant20)
        Shapes.Add(Multiply16)
        Shapes.Add(Constant21)
        Shapes.Add(Text19)
        Shapes.Add(Multiply17)
        Shapes.Add(Constant22)
        Shapes.Add(Text20)
        Shapes.Add(Power4)
        Shapes.Add(Constant23)
        Shapes.Add(Text21)
        Shapes.Add(Multiply18)
        Shapes.Add(Constant24)
        Shapes.Add(Constant25)
        Shapes.Add(Multiply19)
        Shapes.Add(Add4)
        Shapes.Add(Text22)
        Shapes.Add(Power5)
        Shapes.Add(Constant26)
        Shapes.Add(Multiply20)
        Shapes.Add(Text23)
        Shapes.Add(Constant27)
        Shapes.Add(Multiply21)
        Shapes.Add(Constant28)
        Shapes.Add(Text24)
        Shapes.Add(Multiply22)
        Shapes.Add(Constant29)
        Shapes.Add(Power6)
        Shapes.Add(Text25)
        Shapes.Add(Multiply23)
        Shapes.Add(Constant30)
        Shapes.Add(Constant31)
        Shapes.Add(Text26)
        Shapes.Add(Multiply24)
        Shapes.Add(Power7)
        Shapes.Add(Constant32)
        Shapes.Add(Text27)
        Shapes.Add(Constant33)
        Shapes.Add(Constant34)
        Shapes.Add(Multiply25)
        Shapes.Add(Text28)
        Shapes.Add(Multiply26)
        Shapes.Add(Constant35)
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
        Shapes.Add(Multiply43)
        Shapes.Add(Multiply44)
        Shapes.Add(Multiply45)
        Shapes.Add(Multiplexer1)
        Shapes.Add(LessThan1)
        Shapes.Add(Constant36)

        ' SqRoot1's output fans out to nine inputs: Power1 and Power2, plus seven multipliers that
        ' each carry the j=1 term of one row. Port names such as "Output", "Input", "Exponent" and
        ' "Input1" to "Input5" are looked up by string.
        Block.CreateLink(SqRoot1.OutputPorts("Output"), Multiply1.InputPorts("Input2"))
        Block.CreateLink(SqRoot1.OutputPorts("Output"), Power1.InputPorts("Input"))
        Block.CreateLink(SqRoot1.OutputPorts("Output"), Power2.InputPorts("Input"))
        Block.CreateLink(SqRoot1.OutputPorts("Output"), Multiply6.InputPorts("Input2"))
        Block.CreateLink(SqRoot1.OutputPorts("Output"), Multiply12.InputPorts("Input2"))
        Block.CreateLink(SqRoot1.OutputPorts("Output"), Multiply19.InputPorts("Input2"))
        Block.CreateLink(SqRoot1.OutputPorts("Output"), Multiply26.InputPorts("Input2"))
        Block.CreateLink(SqRoot1.OutputPorts("Output"), Multiply39.InputPorts("Input2"))
        Block.CreateLink(SqRoot1.OutputPorts("Output"), Multiply31.InputPorts("Input2"))
        ' The links are grouped roughly by source block in declaration order, not by dataflow. The
        ' two multipliers of a single term can therefore be wired far apart in this list.
        Block.CreateLink(Constant1.OutputPorts("Output"), Add1.InputPorts("Input1"))
        Block.CreateLink(Multiply1.OutputPorts("Output"), Add1.InputPorts("Input2"))
        Block.CreateLink(Constant2.OutputPorts("Output"), Multiply1.InputPorts("Input1"))
        ' This link starts the running total that passes Add1 to Add2 to Add3 to Add4 to Add5 to
        ' Add6 to Add7. Each adder's Input1 carries the total so far and is never free for a term.
        Block.CreateLink(Add1.OutputPorts("Output"), Add2.InputPorts("Input1"))
        Block.CreateLink(Constant3.OutputPorts("Output"), Multiply2.InputPorts("Input1"))
        Block.CreateLink(Multiply2.OutputPorts("Output"), Add1.InputPorts("Input3"))
        Block.CreateLink(Constant4.OutputPorts("Output"), Multiply3.InputPorts("Input1"))
        ' Row i=1 puts the coefficient on Input2 of its multiplier, with d or a d times s product
        ' on Input1. Rows i=0 and i=2 to 6 put the coefficient on Input1 instead. Either way, the
        ' power of s always arrives on Input2 of a term's last multiplier.
        Block.CreateLink(Constant5.OutputPorts("Output"), Multiply4.InputPorts("Input2"))
        Block.CreateLink(Multiply3.OutputPorts("Output"), Add1.InputPorts("Input4"))
        Block.CreateLink(Add2.OutputPorts("Output"), Add3.InputPorts("Input1"))
        Block.CreateLink(Constant6.OutputPorts("Output"), Multiply5.InputPorts("Input2"))
        Block.CreateLink(Power1.OutputPorts("Output"), Multiply2.InputPorts("Input2"))
        Block.CreateLink(Power1.OutputPorts("Output"), Multiply8.InputPorts("Input2"))
        Block.CreateLink(Power1.OutputPorts("Output"), Multiply14.InputPorts("Input2"))
        Block.CreateLink(Power1.OutputPorts("Output"), Multiply21.InputPorts("Input2"))
        Block.CreateLink(Power1.OutputPorts("Output"), Multiply28.InputPorts("Input2"))
        Block.CreateLink(Power1.OutputPorts("Output"), Multiply42.InputPorts("Input2"))
        Block.CreateLink(Power1.OutputPorts("Output"), Multiply35.InputPorts("Input2"))
        Block.CreateLink(Multiply4.OutputPorts("Output"), Add2.InputPorts("Input2"))
        Block.CreateLink(Constant7.OutputPorts("Output"), Multiply7.InputPorts("Input2"))
        ' Each Power block takes its base on "Input" and its exponent on "Exponent". Only Power1
        ' and Power2 take s as the base; Power3 to Power7 take d from the input port.
        Block.CreateLink(Constant8.OutputPorts("Output"), Power1.InputPorts("Exponent"))
        Block.CreateLink(Multiply5.OutputPorts("Output"), Add2.InputPorts("Input3"))
        Block.CreateLink(Constant9.OutputPorts("Output"), Multiply9.InputPorts("Input2"))
        Block.CreateLink(Constant10.OutputPorts("Output"), Power2.InputPorts("Exponent"))
        Block.CreateLink(Multiply6.OutputPorts("Output"), Multiply5.InputPorts("Input1"))
        Block.CreateLink(Constant11.OutputPorts("Output"), Multiply11.InputPorts("Input1"))
        Block.CreateLink(Power2.OutputPorts("Output"), Multiply3.InputPorts("Input2"))
        Block.CreateLink(Power2.OutputPorts("Output"), Multiply10.InputPorts("Input2"))
        Block.CreateLink(Power2.OutputPorts("Output"), Multiply16.InputPorts("Input2"))
        Block.CreateLink(Power2.OutputPorts("Output"), Multiply23.InputPorts("Input2"))
        Block.CreateLink(Power2.OutputPorts("Output"), Multiply32.InputPorts("Input2"))
        Block.CreateLink(Power2.OutputPorts("Output"), Multiply44.InputPorts("Input2"))
        Block.CreateLink(Power2.OutputPorts("Output"), Multiply38.InputPorts("Input2"))
        Block.CreateLink(Multiply7.OutputPorts("Output"), Add2.InputPorts("Input4"))
        Block.CreateLink(Constant12.OutputPorts("Output"), Multiply13.InputPorts("Input1"))
        Block.CreateLink(Multiply8.OutputPorts("Output"), Multiply7.InputPorts("Input1"))
        Block.CreateLink(Constant13.OutputPorts("Output"), Multiply15.InputPorts("Input1"))
        Block.CreateLink(Multiply9.OutputPorts("Output"), Add2.InputPorts("Input5"))
        Block.CreateLink(Multiply10.OutputPorts("Output"), Multiply9.InputPorts("Input1"))
        Block.CreateLink(Constant14.OutputPorts("Output"), Multiply17.InputPorts("Input1"))
        Block.CreateLink(Constant15.OutputPorts("Output"), Multiply18.InputPorts("Input1"))
        Block.CreateLink(Multiply11.OutputPorts("Output"), Add3.InputPorts("Input2"))
        Block.CreateLink(Add3.OutputPorts("Output"), Add4.InputPorts("Input1"))
        Block.CreateLink(Constant16.OutputPorts("Output"), Multiply20.InputPorts("Input1"))
        Block.CreateLink(Multiply12.OutputPorts("Output"), Add3.InputPorts("Input3"))
        Block.CreateLink(Constant17.OutputPorts("Output"), Multiply22.InputPorts("Input1"))
        Block.CreateLink(Multiply13.OutputPorts("Output"), Multiply12.InputPorts("Input1"))
        Block.CreateLink(Constant18.OutputPorts("Output"), Multiply24.InputPorts("Input1"))
        Block.CreateLink(Multiply14.OutputPorts("Output"), Add3.InputPorts("Input4"))
        ' Power3's d^2 reaches the four first-stage multipliers of row i=2 (Multiply11, 13, 15 and
        ' 17). Each of those multiplies one coefficient, c9 to c12, by d^2.
        Block.CreateLink(Power3.OutputPorts("Output"), Multiply11.InputPorts("Input2"))
        Block.CreateLink(Power3.OutputPorts("Output"), Multiply13.InputPorts("Input2"))
        Block.CreateLink(Power3.OutputPorts("Output"), Multiply15.InputPorts("Input2"))
        Block.CreateLink(Power3.OutputPorts("Output"), Multiply17.InputPorts("Input2"))
        Block.CreateLink(Constant19.OutputPorts("Output"), Multiply25.InputPorts("Input1"))
        Block.CreateLink(Multiply15.OutputPorts("Output"), Multiply14.InputPorts("Input1"))
        Block.CreateLink(Constant20.OutputPorts("Output"), Power3.InputPorts("Exponent"))
        Block.CreateLink(Multiply16.OutputPorts("Output"), Add3.InputPorts("Input5"))
        ' Tracing label 18: 4i + j + 1 = 18 gives i=4 and j=1. Its constant is Constant21, which
        ' goes to Multiply27 (times d^4), then Multiply26 (times s), then Add5.Input3.
        Block.CreateLink(Constant21.OutputPorts("Output"), Multiply27.InputPorts("Input1"))
        Block.CreateLink(Multiply17.OutputPorts("Output"), Multiply16.InputPorts("Input1"))
        Block.CreateLink(Constant22.OutputPorts("Output"), Multiply29.InputPorts("Input1"))
        Block.CreateLink(Power4.OutputPorts("Output"), Multiply18.InputPorts("Input2"))
        Block.CreateLink(Power4.OutputPorts("Output"), Multiply20.InputPorts("Input2"))
        Block.CreateLink(Power4.OutputPorts("Output"), Multiply22.InputPorts("Input2"))
        Block.CreateLink(Power4.OutputPorts("Output"), Multiply24.InputPorts("Input2"))
        Block.CreateLink(Constant23.OutputPorts("Output"), Multiply33.InputPorts("Input1"))
        Block.CreateLink(Multiply18.OutputPorts("Output"), Add4.InputPorts("Input2"))
        Block.CreateLink(Constant24.OutputPorts("Output"), Power4.InputPorts("Exponent"))
        Block.CreateLink(Constant25.OutputPorts("Output"), Multiply37.InputPorts("Input1"))
        Block.CreateLink(Multiply19.OutputPorts("Output"), Add4.InputPorts("Input3"))
        Block.CreateLink(Add4.OutputPorts("Output"), Add5.InputPorts("Input1"))
        Block.CreateLink(Power5.OutputPorts("Output"), Multiply25.InputPorts("Input2"))
        Block.CreateLink(Power5.OutputPorts("Output"), Multiply27.InputPorts("Input2"))
        Block.CreateLink(Power5.OutputPorts("Output"), Multiply29.InputPorts("Input2"))
        Block.CreateLink(Power5.OutputPorts("Output"), Multiply33.InputPorts("Input2"))
        Block.CreateLink(Constant26.OutputPorts("Output"), Multiply41.InputPorts("Input1"))
        Block.CreateLink(Multiply20.OutputPorts("Output"), Multiply19.InputPorts("Input1"))
        Block.CreateLink(Constant27.OutputPorts("Output"), Power5.InputPorts("Exponent"))
        Block.CreateLink(Multiply21.OutputPorts("Output"), Add4.InputPorts("Input4"))
        Block.CreateLink(Constant28.OutputPorts("Output"), Multiply43.InputPorts("Input1"))
        Block.CreateLink(Multiply22.OutputPorts("Output"), Multiply21.InputPorts("Input1"))
        Block.CreateLink(Constant29.OutputPorts("Output"), Multiply45.InputPorts("Input1"))
        Block.CreateLink(Power6.OutputPorts("Output"), Multiply37.InputPorts("Input2"))
        Block.CreateLink(Power6.OutputPorts("Output"), Multiply41.InputPorts("Input2"))
        Block.CreateLink(Power6.OutputPorts("Output"), Multiply43.InputPorts("Input2"))
        Block.CreateLink(Power6.OutputPorts("Output"), Multiply45.InputPorts("Input2"))
        Block.CreateLink(Multiply23.OutputPorts("Output"), Add4.InputPorts("Input5"))
        Block.CreateLink(Constant30.OutputPorts("Output"), Multiply30.InputPorts("Input1"))
        Block.CreateLink(Constant31.OutputPorts("Output"), Power6.InputPorts("Exponent"))
        Block.CreateLink(Multiply24.OutputPorts("Output"), Multiply23.InputPorts("Input1"))
        Block.CreateLink(Power7.OutputPorts("Output"), Multiply30.InputPorts("Input2"))
        Block.CreateLink(Power7.OutputPorts("Output"), Multiply36.InputPorts("Input2"))
        Block.CreateLink(Power7.OutputPorts("Output"), Multiply40.InputPorts("Input2"))
        Block.CreateLink(Power7.OutputPorts("Output"), Multiply34.InputPorts("Input2"))
        Block.CreateLink(Constant32.OutputPorts("Output"), Multiply34.InputPorts("Input1"))
        Block.CreateLink(Constant33.OutputPorts("Output"), Power7.InputPorts("Exponent"))
        Block.CreateLink(Constant34.OutputPorts("Output"), Multiply36.InputPorts("Input1"))
        Block.CreateLink(Multiply25.OutputPorts("Output"), Add5.InputPorts("Input2"))
        Block.CreateLink(Multiply26.OutputPorts("Output"), Add5.InputPorts("Input3"))
        Block.CreateLink(Constant35.OutputPorts("Output"), Multiply40.InputPorts("Input1"))
        Block.CreateLink(Add5.OutputPorts("Output"), Add6.InputPorts("Input1"))
        Block.CreateLink(Multiply27.OutputPorts("Output"), Multiply26.InputPorts("Input1"))
        Block.CreateLink(Multiply28.OutputPorts("Output"), Add5.InputPorts("Input4"))
        Block.CreateLink(Multiply29.OutputPorts("Output"), Multiply28.InputPorts("Input1"))
        ' Multiply30 carries c25*d^6 into Add6.Input2. The other three Add6 terms, on Input3 to
        ' Input5, are the same row times s, s^2 and s^3.
        Block.CreateLink(Multiply30.OutputPorts("Output"), Add6.InputPorts("Input2"))
        Block.CreateLink(Multiply31.OutputPorts("Output"), Add6.InputPorts("Input3"))
        Block.CreateLink(Multiply32.OutputPorts("Output"), Add5.InputPorts("Input5"))
        Block.CreateLink(Add6.OutputPorts("Output"), Add7.InputPorts("Input1"))
        Block.CreateLink(Multiply33.OutputPorts("Output"), Multiply32.InputPorts("Input1"))
        Block.CreateLink(Multiply34.OutputPorts("Output"), Multiply31.InputPorts("Input1"))
        Block.CreateLink(Multiply35.OutputPorts("Output"), Add6.InputPorts("Input4"))
        Block.CreateLink(Multiply36.OutputPorts("Output"), Multiply35.InputPorts("Input1"))
        ' Multiply37 carries c21*d^5 into Add7.Input2. This opens the d^5 row, which is the last
        ' row to join the total.
        Block.CreateLink(Multiply37.OutputPorts("Output"), Add7.InputPorts("Input2"))
        Block.CreateLink(Multiply38.OutputPorts("Output"), Add6.InputPorts("Input5"))
        Block.CreateLink(Multiply39.OutputPorts("Output"), Add7.InputPorts("Input3"))
        ' Add7's output feeds both LessThan1.Input1 and Multiplexer1.Input0. The value that is
        ' compared is therefore the same value that is passed through when the select is false.
        Block.CreateLink(Add7.OutputPorts("Output"), LessThan1.InputPorts("Input1"))
        Block.CreateLink(Add7.OutputPorts("Output"), Multiplexer1.InputPorts("Input0"))
        Block.CreateLink(Multiply40.OutputPorts("Output"), Multiply38.InputPorts("Input1"))
        Block.CreateLink(Multiply41.OutputPorts("Output"), Multiply39.InputPorts("Input1"))
        Block.CreateLink(Multiply42.OutputPorts("Output"), Add7.InputPorts("Input4"))
        Block.CreateLink(Multiply43.OutputPorts("Output"), Multiply42.InputPorts("Input1"))
        Block.CreateLink(Multiply44.OutputPorts("Output"), Add7.InputPorts("Input5"))
        Block.CreateLink(Multiply45.OutputPorts("Output"), Multiply44.InputPorts("Input1"))
        ' Multiplexer1 is the only block driving the exported output, so the comparison against
        ' Constant36 is the last step before the value leaves the block.
        Block.CreateLink(Multiplexer1.OutputPorts("Output"), Me.OutputPorts("Airflow Calculation"))
        ' Selection follows the comparison: a sum below Constant36 selects Input1.
        Block.CreateLink(LessThan1.OutputPorts("Output"), Multiplexer1.InputPorts("Select"))
        ' One constant feeds both the threshold input and the substitute input. A sum below
        ' Constant36 by any margin comes out as exactly Constant36, and any other sum passes
        ' through unchanged, so the output is never below Constant36.
        Block.CreateLink(Constant36.OutputPorts("Output"), LessThan1.InputPorts("Input2"))
        Block.CreateLink(Constant36.OutputPorts("Output"), Multiplexer1.InputPorts("Input1"))
        ' Velocity pressure enters the graph only through SqRoot1. No block uses the unrooted
        ' value.
        Block.CreateLink(Me.InputPorts("Velocity Pressure"), SqRoot1.InputPorts("Input"))
        ' Damper position feeds the four row i=1 multipliers directly (Multiply4, 6, 8 and 10).
        ' Those are the only terms where d appears with exponent 1.
        Block.CreateLink(Me.InputPorts("Damper Position"), Multiply4.InputPorts("Input1"))
        Block.CreateLink(Me.InputPorts("Damper Position"), Multiply6.InputPorts("Input1"))
        Block.CreateLink(Me.InputPorts("Damper Position"), Multiply8.InputPorts("Input1"))
        Block.CreateLink(Me.InputPorts("Damper Position"), Multiply10.InputPorts("Input1"))
        ' The five Power blocks for d^2 to d^6 each take d straight from the port, not a lower
        ' power, so no row depends on another row's power block.
        Block.CreateLink(Me.InputPorts("Damper Position"), Power3.InputPorts("Input"))
        Block.CreateLink(Me.InputPorts("Damper Position"), Power7.InputPorts("Input"))
        Block.CreateLink(Me.InputPorts("Damper Position"), Power6.InputPorts("Input"))
        Block.CreateLink(Me.InputPorts("Damper Position"), Power4.InputPorts("Input"))
        Block.CreateLink(Me.InputPorts("Damper Position"), Power5.InputPorts("Input"))
    End Sub

End Class
