Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks

Partial Public Class SACV10x15RectPTSI
    Inherits Distech.Gpl.Model.Shapes.Blocks.CompositeBlock

    ''' <summary>
    ''' Builds the whole calculation as a block graph. Let s = sqrt(Velocity Pressure / 248.84)
    ''' and D = Damper Position. The sum P adds 28 terms c·D^j·s^i, for j from 0 to 6 and i from
    ''' 0 to 3. P is held to a lower limit by the comparison stage and then divided by 2.11888
    ''' before it leaves on "Airflow Calculation". Each call creates a fresh set of shapes and
    ''' links and appends them; nothing here removes shapes from an earlier call.
    ''' </summary>
    Public Sub CreateBlocks()

        ' The page must hold the lowest shape, which ends at y = 1692 (1680 plus a height of
        ' 12), and the rightmost, which ends at x = 1068 (972 plus 96).
        Me.PageSize = New Drawing.Size(1100, 1700)

        ' Names are numbered in creation order, not in the order of the formula. Only the
        ' links at the end decide what each block computes. For example, AdvancedConstant_24
        ' holds the D^5 coefficient, while AdvancedConstant_30 holds a D^6 one.
        Dim AdvancedDivide As New Distech.Gpl.Model.Shapes.Blocks.Divide
        ' Each Dim only creates an object. It becomes part of this composite through its
        ' Me.Shapes.Add call, and it takes part in the calculation only through the CreateLink
        ' calls after that. Adding or removing a block therefore means editing its Dim, its Bounds
        ' line, its Add call and its links together. AdvancedConstant becomes the 248.84 divisor
        ' at the head of the s chain.
        Dim AdvancedConstant As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedSquareroot is the one place where s is formed. A change to how s is computed is
        ' made here and reaches the 21 terms that hold s, leaving only the seven s-free terms as
        ' they were.
        Dim AdvancedSquareroot As New Distech.Gpl.Model.Shapes.Blocks.SquareRoot
        ' Below, cn means the coefficient tagged with label n. AdvancedConstant_1 holds c1, the
        ' only coefficient that is not multiplied by anything. It goes straight into
        ' AdvancedAdd.Input1 because its term is c1·D^0·s^0.
        Dim AdvancedConstant_1 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' TextShape_1 to TextShape_28 all get the same square corners, centred text, border and
        ' 16-point Arial font, and differ only in their text and position.
        Dim TextShape_1 As New Distech.Gpl.Model.Shapes.TextShape
        Dim AdvancedConstant_2 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_2 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply forms c2·s, with c2 = -238.7276 on Input1 and s on Input2, and passes
        ' the product to AdvancedAdd.Input2. At s = 2, from VP = 995.36, it gives -477.4552.
        Dim AdvancedMultiply As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_3 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_3 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedAdd heads a chain of seven Add blocks, and each of the first six feeds Input1 of
        ' the next. AdvancedAdd uses Input1 to Input4 for the D^0 group. Each of the six later
        ' Adds uses Input1 to Input5: one for the running sum and four for a group.
        Dim AdvancedAdd As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim AdvancedConstant_4 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_4 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_1 forms c3·s^2 from AdvancedConstant_3 and the AdvancedPower output,
        ' and sends it to AdvancedAdd.Input3. At s = 2 it gives 682.1768 × 4 = 2728.7072.
        Dim AdvancedMultiply_1 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_5 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_5 As New Distech.Gpl.Model.Shapes.TextShape
        Dim AdvancedConstant_6 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_2 forms c4·s^3 from AdvancedConstant_4 and AdvancedPower_1, and sends
        ' it to AdvancedAdd.Input4. At s = 2 it gives -324.8091 × 8 = -2598.4728, which nearly
        ' cancels the s^2 term.
        Dim AdvancedMultiply_2 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' AdvancedAdd_1 takes the D^0 sum on Input1 and the D^1 terms on Input2 to Input5. At VP =
        ' 62.21 and D = 10, so s = 0.5, those terms are -182.3639, 789.847, -858.8845 and
        ' 191.2116. They add to about -60.19, which turns the D^0 sum of about 34.67 into about
        ' -25.52.
        Dim AdvancedAdd_1 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim TextShape_6 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedConstant_7 holds c7 = -343.5538, the D·s^2 coefficient. Its single consumer is
        ' AdvancedMultiply_6, which scales D·s^2 by it.
        Dim AdvancedConstant_7 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' The Power blocks raise s and D. AdvancedPower raises s to 2 and AdvancedPower_1
        ' raises s to 3. AdvancedPower_2 to AdvancedPower_6 raise D to 2 through 6. The
        ' exponent comes from a constant linked to the "Exponent" port, not from the name.
        Dim AdvancedPower As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim TextShape_7 As New Distech.Gpl.Model.Shapes.TextShape
        ' In the D^1 group the coefficient reaches Input2 of each final product and the D factor
        ' reaches Input1. The D^0 group and the D^2 to D^6 groups do the reverse, with the
        ' coefficient on Input1. The product is the same either way, but port tracing must allow
        ' for it. AdvancedMultiply_3 forms c5·D and sends it to AdvancedAdd_1.Input2.
        Dim AdvancedMultiply_3 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_8 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim AdvancedConstant_9 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_8 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_4 takes D·s from AdvancedMultiply_5 and scales it by c6 = 157.9694,
        ' giving the term on AdvancedAdd_1.Input3. At D = 10 and s = 0.5, D·s = 5 and the term is
        ' 789.847.
        Dim AdvancedMultiply_4 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_10 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim AdvancedConstant_11 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_9 As New Distech.Gpl.Model.Shapes.TextShape
        ' In the D^1 group the power of s meets D before the coefficient is applied.
        ' AdvancedMultiply_5 forms D·s, and its only consumer is AdvancedMultiply_4.
        Dim AdvancedMultiply_5 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_12 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedPower_1 forms s^3 and feeds seven products, one in each D group:
        ' AdvancedMultiply_2, _9, _15, _22, _31, _43 and _37. At s = 0.5 it yields 0.125.
        Dim AdvancedPower_1 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim TextShape_10 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_6 scales D·s^2 from AdvancedMultiply_7 by c7 and feeds
        ' AdvancedAdd_1.Input4. At D = 10 and s = 0.5 that is 2.5 × -343.5538 = -858.8845.
        Dim AdvancedMultiply_6 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_13 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_7 forms D·s^2 from Damper Position and the AdvancedPower output. Its
        ' one consumer is AdvancedMultiply_6.
        Dim AdvancedMultiply_7 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim TextShape_11 As New Distech.Gpl.Model.Shapes.TextShape
        Dim AdvancedConstant_14 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_8 scales D·s^3 from AdvancedMultiply_9 by c8 = 152.9693 and delivers
        ' the last D^1 term to AdvancedAdd_1.Input5. At D = 10 and s = 0.5, D·s^3 = 1.25 and the
        ' term is about 191.21.
        Dim AdvancedMultiply_8 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim TextShape_12 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_9 forms D·s^3 from Damper Position and AdvancedPower_1. Its one
        ' consumer is AdvancedMultiply_8.
        Dim AdvancedMultiply_9 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_15 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_13 As New Distech.Gpl.Model.Shapes.TextShape
        Dim AdvancedConstant_16 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_14 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_10 forms c9·D^2, the D^2 term with no s, and sends it straight to
        ' AdvancedAdd_2.Input2. At D = 10 it gives 2.109296 × 100 = 210.9296.
        Dim AdvancedMultiply_10 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' AdvancedAdd_2 adds the D^2 group. At D = 10 and s = 0.5 its terms are 210.9296,
        ' -827.1275, 855.50025 and -183.49975, about 55.80 in all. That moves the running sum from
        ' about -25.52 to about 30.28.
        Dim AdvancedAdd_2 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim AdvancedConstant_17 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_15 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_11 takes c10·D^2 from AdvancedMultiply_12, multiplies it by s and feeds
        ' AdvancedAdd_2.Input3.
        Dim AdvancedMultiply_11 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_18 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_16 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_12 forms c10·D^2 from AdvancedConstant_12 and AdvancedPower_2. At D =
        ' 10 it is -1654.255 before the s factor.
        Dim AdvancedMultiply_12 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_19 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_13 takes c11·D^2 from AdvancedMultiply_14, multiplies it by s^2 and
        ' feeds AdvancedAdd_2.Input4.
        Dim AdvancedMultiply_13 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim TextShape_17 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedPower_2 forms D^2, with its exponent from AdvancedConstant_21. At D = 10 it
        ' yields 100, and at D = 0.5 it yields 0.25.
        Dim AdvancedPower_2 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim AdvancedConstant_20 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_14 forms c11·D^2 from AdvancedConstant_13. At D = 10 that is 3422.001,
        ' which s^2 = 0.25 then reduces to 855.50025.
        Dim AdvancedMultiply_14 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim TextShape_18 As New Distech.Gpl.Model.Shapes.TextShape
        Dim AdvancedConstant_21 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_15 multiplies c12·D^2 from AdvancedMultiply_16 by s^3 and delivers the
        ' last D^2 term to AdvancedAdd_2.Input5.
        Dim AdvancedMultiply_15 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_22 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_19 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_16 forms c12·D^2 from AdvancedConstant_14 and AdvancedPower_2.
        Dim AdvancedMultiply_16 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_23 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_20 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedPower_3 forms D^3 for the four D^3 products, AdvancedMultiply_17, _19, _21 and
        ' _23, with its exponent taken from AdvancedConstant_25.
        Dim AdvancedPower_3 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim AdvancedConstant_24 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_21 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_17 forms c13·D^3, the D^3 term with no s, and sends it to
        ' AdvancedAdd_3.Input2. At D = 10 it is about -90.40.
        Dim AdvancedMultiply_17 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_25 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim AdvancedConstant_26 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_18 multiplies c14·D^3 from AdvancedMultiply_19 by s and feeds
        ' AdvancedAdd_3.Input3.
        Dim AdvancedMultiply_18 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' AdvancedAdd_3 adds the D^3 group. At D = 10 and s = 0.5 its terms are about -90.40,
        ' 342.94, -331.45 and 68.61, about -10.30 together, which leaves the running sum near
        ' 19.98.
        Dim AdvancedAdd_3 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim TextShape_22 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedPower_4 forms D^4 for AdvancedMultiply_24, _26, _28 and _32, with its exponent
        ' from AdvancedConstant_28. At D = 10 it yields 10,000.
        Dim AdvancedPower_4 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim AdvancedConstant_27 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_19 forms c14·D^3 from AdvancedConstant_16 for AdvancedMultiply_18.
        Dim AdvancedMultiply_19 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim TextShape_23 As New Distech.Gpl.Model.Shapes.TextShape
        Dim AdvancedConstant_28 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_20 multiplies c15·D^3 from AdvancedMultiply_21 by s^2 and feeds
        ' AdvancedAdd_3.Input4.
        Dim AdvancedMultiply_20 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_29 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_24 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_21 forms c15·D^3 from AdvancedConstant_17 for AdvancedMultiply_20.
        Dim AdvancedMultiply_21 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_30 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedPower_5 forms D^5 for AdvancedMultiply_36, _40, _42 and _44, with its exponent
        ' from AdvancedConstant_32. At D = 10 it yields 100,000.
        Dim AdvancedPower_5 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim TextShape_25 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_22 multiplies c16·D^3 from AdvancedMultiply_23 by s^3 and delivers the
        ' last D^3 term to AdvancedAdd_3.Input5.
        Dim AdvancedMultiply_22 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedConstant_31 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim AdvancedConstant_32 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_26 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_23 forms c16·D^3 from AdvancedConstant_18 for AdvancedMultiply_22.
        Dim AdvancedMultiply_23 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' AdvancedPower_6 forms D^6 for AdvancedMultiply_29, _33, _35 and _39, with its exponent
        ' from AdvancedConstant_34. At D = 2 it yields 64.
        Dim AdvancedPower_6 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim AdvancedConstant_33 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim TextShape_27 As New Distech.Gpl.Model.Shapes.TextShape
        Dim AdvancedConstant_34 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim AdvancedConstant_35 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_24 forms c17·D^4, the D^4 term with no s, for AdvancedAdd_4.Input2. At
        ' D = 10 it is about 17.46.
        Dim AdvancedMultiply_24 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim TextShape_28 As New Distech.Gpl.Model.Shapes.TextShape
        ' AdvancedMultiply_25 multiplies c18·D^4 from AdvancedMultiply_26 by s and feeds
        ' AdvancedAdd_4.Input3.
        Dim AdvancedMultiply_25 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' AdvancedAdd_4 adds the D^4 group. At D = 10 and s = 0.5 its terms are about 17.46,
        ' -63.38, 59.04 and -11.77, about 1.36 together, so the running sum reaches about 21.34.
        Dim AdvancedAdd_4 As New Distech.Gpl.Model.Shapes.Blocks.Add
        ' The remaining multiplies are declared with no coefficients between them, so their roles
        ' come only from the links. AdvancedMultiply_26 forms c18·D^4, _27 multiplies c19·D^4 by
        ' s^2, and _28 forms c19·D^4.
        Dim AdvancedMultiply_26 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_27 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_28 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' AdvancedMultiply_29 forms c25·D^6 for AdvancedAdd_5.Input2, and _30 multiplies c26·D^6
        ' by s for AdvancedAdd_5.Input3. AdvancedMultiply_31 multiplies c20·D^4 by s^3 for
        ' AdvancedAdd_4.Input5.
        Dim AdvancedMultiply_29 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_30 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_31 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' AdvancedAdd_5 adds the D^6 group. At D = 10 and s = 0.5 its terms are about 0.0501,
        ' -0.1728, 0.1493 and -0.0273, which nearly cancel to about -0.0007.
        Dim AdvancedAdd_5 As New Distech.Gpl.Model.Shapes.Blocks.Add
        ' AdvancedMultiply_32 forms c20·D^4, _33 forms c26·D^6, _34 multiplies c27·D^6 by s^2 for
        ' AdvancedAdd_5.Input4, and _35 forms c27·D^6.
        Dim AdvancedMultiply_32 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_33 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_34 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_35 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' AdvancedMultiply_36 forms c21·D^5 for AdvancedAdd_6.Input2. AdvancedMultiply_37
        ' multiplies c28·D^6 by s^3 for AdvancedAdd_5.Input5, and _38 multiplies c22·D^5 by s for
        ' AdvancedAdd_6.Input3.
        Dim AdvancedMultiply_36 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_37 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_38 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' AdvancedAdd_6 produces P. At D = 10 and s = 0.5 its D^5 terms are about -1.536, 5.403,
        ' -4.854 and 0.929, about -0.059 together, so P comes to about 21.28.
        Dim AdvancedAdd_6 As New Distech.Gpl.Model.Shapes.Blocks.Add
        ' AdvancedMultiply_39 forms c28·D^6 and _40 forms c22·D^5. AdvancedMultiply_41 multiplies
        ' c23·D^5 by s^2 for AdvancedAdd_6.Input4, and _42 forms c23·D^5. AdvancedMultiply_43
        ' multiplies c24·D^5 by s^3 for AdvancedAdd_6.Input5.
        Dim AdvancedMultiply_39 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_40 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_41 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_42 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim AdvancedMultiply_43 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' AdvancedDivide_1 takes the limited sum on Input1 and 2.11888 on Input2. With the P of
        ' about 21.28 traced above and no limiting, the output is about 10.04.
        Dim AdvancedDivide_1 As New Distech.Gpl.Model.Shapes.Blocks.Divide
        ' AdvancedConstant_36 is the only source for the divisor input and holds a fixed nonzero
        ' value, so this graph never feeds the final divide a zero divisor.
        Dim AdvancedConstant_36 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' AdvancedMultiply_44 forms c24·D^5 from AdvancedConstant_29 for AdvancedMultiply_43.
        Dim AdvancedMultiply_44 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' These three blocks form the lower limit applied to the sum before the final
        ' division.
        Dim AdvancedMultiplexer As New Distech.Gpl.Model.Shapes.Blocks.Multiplexer
        ' AdvancedLessThan takes P on Input1 and AdvancedConstant_37 on Input2. Its output goes
        ' nowhere but the multiplexer's Select input.
        Dim AdvancedLessThan As New Distech.Gpl.Model.Shapes.Blocks.LessThan
        Dim AdvancedConstant_37 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric

        ' The three port names are looked up again by string in the links at the end of this
        ' method, so a rename must be made in both places. The points only place the ports on
        ' the drawing.
        Me.CreateExportedInput("Velocity Pressure", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New Drawing.Point(60, 12))
        Me.CreateExportedInput("Damper Position", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New Drawing.Point(60, 36))
        Me.CreateExportedOutput("Airflow Calculation", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New Drawing.Point(996, 1380))

        ' Bounds take x, y, width and height on the page and affect only the drawing. The s chain
        ' runs left to right across the top: the 248.84 constant at x = 312, this divide at x =
        ' 432 and the square root at x = 576.
        AdvancedDivide.Bounds = New Drawing.Rectangle(432, 24, 96, 60)
        ' First step of the s chain. The velocity pressure is divided by this constant and the
        ' square root of the ratio is taken, so s = sqrt(VP / 248.84). For example, VP = 62.21
        ' gives a ratio of 0.25 and s = 0.5. Velocity pressure is expected to be zero or
        ' above, because the ratio goes straight into the square root. At zero every s term
        ' drops out and only the D-only coefficients remain.
        AdvancedConstant.SingleValue = 248.84F
        ' Every constant, whether coefficient, exponent or divisor, is drawn 96 wide and 12 high.
        AdvancedConstant.Bounds = New Drawing.Rectangle(312, 60, 96, 12)
        AdvancedSquareroot.Bounds = New Drawing.Rectangle(576, 84, 96, 48)
        ' The numbered labels tag the coefficients. Label n marks the coefficient of D^j·s^i,
        ' where n = 4j + i + 1. Labels 1 to 4 are the D^0 group, 5 to 8 the D^1 group, and so
        ' on up to 25 to 28 for D^6. This one, label 1, is the constant term. With VP = 0 and
        ' D = 0 the sum is 24.09061 and the output is about 11.37, unless the limit takes
        ' over.
        AdvancedConstant_1.SingleValue = 24.09061F
        AdvancedConstant_1.Bounds = New Drawing.Rectangle(12, 108, 96, 12)
        ' The same corner, alignment, border and font settings are repeated for each of the 28
        ' labels, so a change of look has to be made on every one of them.
        TextShape_1.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_1.Text = "1"
        TextShape_1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_1.BorderVisible = True
        TextShape_1.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        ' Each label sits 12 units below the constant it tags, at the same x. Move both
        ' together or the pairing on the drawing is lost.
        TextShape_1.Bounds = New Drawing.Rectangle(12, 120, 48, 26)
        ' Labels 2, 3 and 4 are the s, s^2 and s^3 coefficients of the D^0 group. With s = 0.5
        ' and D = 0 the group gives 24.09061 - 119.3638 + 170.5442 - 40.6011, about 34.67, so
        ' the output is about 16.36.
        AdvancedConstant_2.SingleValue = -238.7276F
        ' The coefficients run down the column at x = 12 in steps of 36, so the constant for label
        ' n sits at y = 72 + 36n. That gives 108 for label 1, 540 for label 13 and 1080 for label
        ' 28.
        AdvancedConstant_2.Bounds = New Drawing.Rectangle(12, 144, 96, 12)
        TextShape_2.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_2.Text = "2"
        TextShape_2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_2.BorderVisible = True
        TextShape_2.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_2.Bounds = New Drawing.Rectangle(12, 156, 48, 26)
        AdvancedMultiply.Bounds = New Drawing.Rectangle(444, 168, 96, 60)
        ' At s = 1 and D = 0 the four D^0 coefficients give 24.09061 - 238.7276 + 682.1768 -
        ' 324.8091 = 143.73071.
        AdvancedConstant_3.SingleValue = 682.1768F
        AdvancedConstant_3.Bounds = New Drawing.Rectangle(12, 180, 96, 12)
        TextShape_3.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_3.Text = "3"
        TextShape_3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_3.BorderVisible = True
        TextShape_3.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_3.Bounds = New Drawing.Rectangle(12, 192, 48, 26)
        AdvancedAdd.Bounds = New Drawing.Rectangle(648, 204, 96, 84)
        ' At s = 2, from VP = 995.36, and D = 0, the D^0 group is 24.09061 - 477.4552 + 2728.7072
        ' - 2598.4728, about -323.13. A high velocity pressure with the damper at zero therefore
        ' gives a negative P, which then meets the lower-limit comparison.
        AdvancedConstant_4.SingleValue = -324.8091F
        AdvancedConstant_4.Bounds = New Drawing.Rectangle(12, 216, 96, 12)
        TextShape_4.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_4.Text = "4"
        TextShape_4.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_4.BorderVisible = True
        TextShape_4.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_4.Bounds = New Drawing.Rectangle(12, 228, 48, 26)
        ' Single-stage products sit at x = 444. Products with two stages put the first at x = 444
        ' and the second at x = 600. The D^6 group is the exception, drawn at x = 36 and x = 192.
        AdvancedMultiply_1.Bounds = New Drawing.Rectangle(444, 228, 96, 60)
        ' Labels 5 to 8 are this constant and AdvancedConstant_6, _7 and _8. They multiply D
        ' times s^0 to s^3, and each product is built as D times s^i first and then times the
        ' coefficient. At s = 1 the four coefficients add to about -50.85, so D = 10
        ' contributes about -508.51.
        AdvancedConstant_5.SingleValue = -18.23639F
        AdvancedConstant_5.Bounds = New Drawing.Rectangle(12, 252, 96, 12)
        TextShape_5.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_5.Text = "5"
        TextShape_5.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_5.BorderVisible = True
        TextShape_5.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_5.Bounds = New Drawing.Rectangle(12, 264, 48, 26)
        ' AdvancedConstant_6 holds c6, the D·s coefficient, and reaches AdvancedMultiply_4 through
        ' its Input2.
        AdvancedConstant_6.SingleValue = 157.9694F
        AdvancedConstant_6.Bounds = New Drawing.Rectangle(12, 288, 96, 12)
        AdvancedMultiply_2.Bounds = New Drawing.Rectangle(444, 288, 96, 60)
        ' AdvancedAdd_1 and the later Adds sit at x = 756 or 780, to the right of the products
        ' they sum.
        AdvancedAdd_1.Bounds = New Drawing.Rectangle(780, 288, 96, 96)
        TextShape_6.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_6.Text = "6"
        TextShape_6.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_6.BorderVisible = True
        TextShape_6.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_6.Bounds = New Drawing.Rectangle(12, 300, 48, 26)
        AdvancedConstant_7.SingleValue = -343.5538F
        AdvancedConstant_7.Bounds = New Drawing.Rectangle(12, 324, 96, 12)
        ' AdvancedPower and the other Power blocks sit between the exponent column and the
        ' products, at x = 240 to 276.
        AdvancedPower.Bounds = New Drawing.Rectangle(252, 324, 108, 60)
        TextShape_7.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_7.Text = "7"
        TextShape_7.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_7.BorderVisible = True
        TextShape_7.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_7.Bounds = New Drawing.Rectangle(12, 336, 48, 26)
        AdvancedMultiply_3.Bounds = New Drawing.Rectangle(444, 348, 96, 60)
        ' AdvancedConstant_8 holds c8, the D·s^3 coefficient, used only by AdvancedMultiply_8.
        AdvancedConstant_8.SingleValue = 152.9693F
        AdvancedConstant_8.Bounds = New Drawing.Rectangle(12, 360, 96, 12)
        ' This 2, and the other whole-number constants in the column at x = 132 to 156, are
        ' exponents, not coefficients, and carry no label. Changing one changes the power used
        ' by every product linked to that Power block.
        AdvancedConstant_9.SingleValue = 2.0F
        AdvancedConstant_9.Bounds = New Drawing.Rectangle(132, 360, 96, 12)
        TextShape_8.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_8.Text = "8"
        TextShape_8.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_8.BorderVisible = True
        TextShape_8.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_8.Bounds = New Drawing.Rectangle(12, 372, 48, 26)
        AdvancedMultiply_4.Bounds = New Drawing.Rectangle(600, 384, 96, 60)
        ' Label 9 is the D^2 coefficient. AdvancedConstant_12, _13 and _14 follow as labels 10
        ' to 12, the D^2·s, D^2·s^2 and D^2·s^3 coefficients.
        AdvancedConstant_10.SingleValue = 2.109296F
        ' AdvancedConstant_10 holds c9, the D^2 coefficient with no s, used only by
        ' AdvancedMultiply_10.
        AdvancedConstant_10.Bounds = New Drawing.Rectangle(12, 396, 96, 12)
        ' AdvancedConstant_11 is the exponent 3 for AdvancedPower_1, the s^3 block.
        ' AdvancedConstant_25 also holds 3 but drives AdvancedPower_3, the D^3 block. They are
        ' separate shapes, so changing one leaves the other power as it was.
        AdvancedConstant_11.SingleValue = 3.0F
        AdvancedConstant_11.Bounds = New Drawing.Rectangle(132, 396, 96, 12)
        TextShape_9.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_9.Text = "9"
        TextShape_9.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_9.BorderVisible = True
        TextShape_9.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_9.Bounds = New Drawing.Rectangle(12, 408, 48, 26)
        AdvancedMultiply_5.Bounds = New Drawing.Rectangle(444, 408, 96, 60)
        ' AdvancedConstant_12 holds c10, the D^2·s coefficient, used only by AdvancedMultiply_12.
        AdvancedConstant_12.SingleValue = -16.54255F
        AdvancedConstant_12.Bounds = New Drawing.Rectangle(12, 432, 96, 12)
        AdvancedPower_1.Bounds = New Drawing.Rectangle(240, 432, 108, 60)
        TextShape_10.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_10.Text = "10"
        TextShape_10.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_10.BorderVisible = True
        TextShape_10.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_10.Bounds = New Drawing.Rectangle(12, 444, 48, 26)
        AdvancedMultiply_6.Bounds = New Drawing.Rectangle(600, 444, 96, 60)
        ' AdvancedConstant_13 holds c11, the D^2·s^2 coefficient, used only by
        ' AdvancedMultiply_14.
        AdvancedConstant_13.SingleValue = 34.22001F
        AdvancedConstant_13.Bounds = New Drawing.Rectangle(12, 468, 96, 12)
        AdvancedMultiply_7.Bounds = New Drawing.Rectangle(444, 468, 96, 60)
        TextShape_11.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_11.Text = "11"
        TextShape_11.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_11.BorderVisible = True
        TextShape_11.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_11.Bounds = New Drawing.Rectangle(12, 480, 48, 26)
        ' AdvancedConstant_14 holds c12, the D^2·s^3 coefficient, used only by
        ' AdvancedMultiply_16.
        AdvancedConstant_14.SingleValue = -14.67998F
        AdvancedConstant_14.Bounds = New Drawing.Rectangle(12, 504, 96, 12)
        AdvancedMultiply_8.Bounds = New Drawing.Rectangle(600, 504, 96, 60)
        TextShape_12.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_12.Text = "12"
        TextShape_12.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_12.BorderVisible = True
        TextShape_12.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_12.Bounds = New Drawing.Rectangle(12, 516, 48, 26)
        AdvancedMultiply_9.Bounds = New Drawing.Rectangle(444, 528, 96, 60)
        ' Label 13 is the D^3 coefficient. AdvancedConstant_16, _17 and _18 follow as labels
        ' 14 to 16.
        AdvancedConstant_15.SingleValue = -0.09039594F
        AdvancedConstant_15.Bounds = New Drawing.Rectangle(12, 540, 96, 12)
        TextShape_13.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_13.Text = "13"
        TextShape_13.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_13.BorderVisible = True
        TextShape_13.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_13.Bounds = New Drawing.Rectangle(12, 552, 48, 26)
        ' AdvancedConstant_16 holds c14, the D^3·s coefficient, used only by AdvancedMultiply_19.
        ' At D = 10 and s = 0.5 its term is about 342.94.
        AdvancedConstant_16.SingleValue = 0.6858742F
        AdvancedConstant_16.Bounds = New Drawing.Rectangle(12, 576, 96, 12)
        TextShape_14.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_14.Text = "14"
        TextShape_14.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_14.BorderVisible = True
        TextShape_14.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_14.Bounds = New Drawing.Rectangle(12, 588, 48, 26)
        AdvancedMultiply_10.Bounds = New Drawing.Rectangle(444, 600, 96, 60)
        AdvancedAdd_2.Bounds = New Drawing.Rectangle(756, 600, 96, 96)
        ' AdvancedConstant_17 holds c15, the D^3·s^2 coefficient, used only by
        ' AdvancedMultiply_21. At D = 10 and s = 0.5 its term is about -331.45.
        AdvancedConstant_17.SingleValue = -1.325809F
        AdvancedConstant_17.Bounds = New Drawing.Rectangle(12, 612, 96, 12)
        TextShape_15.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_15.Text = "15"
        TextShape_15.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_15.BorderVisible = True
        TextShape_15.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_15.Bounds = New Drawing.Rectangle(12, 624, 48, 26)
        AdvancedMultiply_11.Bounds = New Drawing.Rectangle(600, 624, 96, 60)
        ' AdvancedConstant_18 holds c16, the D^3·s^3 coefficient, used only by
        ' AdvancedMultiply_23.
        AdvancedConstant_18.SingleValue = 0.5488618F
        AdvancedConstant_18.Bounds = New Drawing.Rectangle(12, 648, 96, 12)
        TextShape_16.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_16.Text = "16"
        TextShape_16.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_16.BorderVisible = True
        TextShape_16.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_16.Bounds = New Drawing.Rectangle(12, 660, 48, 26)
        AdvancedMultiply_12.Bounds = New Drawing.Rectangle(444, 660, 96, 60)
        ' Label 17 is the D^4 coefficient. AdvancedConstant_20, _22 and _23 follow as labels
        ' 18 to 20.
        AdvancedConstant_19.SingleValue = 0.001746135F
        AdvancedConstant_19.Bounds = New Drawing.Rectangle(12, 684, 96, 12)
        AdvancedMultiply_13.Bounds = New Drawing.Rectangle(600, 684, 96, 60)
        TextShape_17.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_17.Text = "17"
        TextShape_17.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_17.BorderVisible = True
        TextShape_17.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_17.Bounds = New Drawing.Rectangle(12, 696, 48, 26)
        AdvancedPower_2.Bounds = New Drawing.Rectangle(252, 696, 108, 60)
        ' AdvancedConstant_20 holds c18, the D^4·s coefficient, used only by AdvancedMultiply_26.
        AdvancedConstant_20.SingleValue = -0.01267508F
        AdvancedConstant_20.Bounds = New Drawing.Rectangle(12, 720, 96, 12)
        AdvancedMultiply_14.Bounds = New Drawing.Rectangle(444, 720, 96, 60)
        TextShape_18.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_18.Text = "18"
        TextShape_18.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_18.BorderVisible = True
        TextShape_18.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_18.Bounds = New Drawing.Rectangle(12, 732, 48, 26)
        ' AdvancedConstant_21 is the exponent 2 for AdvancedPower_2, the D^2 block. It is a
        ' separate shape from AdvancedConstant_9, which also holds 2 but sets s^2.
        AdvancedConstant_21.SingleValue = 2.0F
        AdvancedConstant_21.Bounds = New Drawing.Rectangle(132, 732, 96, 12)
        AdvancedMultiply_15.Bounds = New Drawing.Rectangle(600, 744, 96, 60)
        ' AdvancedConstant_22 holds c19, the D^4·s^2 coefficient, used only by
        ' AdvancedMultiply_28.
        AdvancedConstant_22.SingleValue = 0.0236177F
        AdvancedConstant_22.Bounds = New Drawing.Rectangle(12, 756, 96, 12)
        TextShape_19.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_19.Text = "19"
        TextShape_19.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_19.BorderVisible = True
        TextShape_19.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_19.Bounds = New Drawing.Rectangle(12, 768, 48, 26)
        AdvancedMultiply_16.Bounds = New Drawing.Rectangle(444, 780, 96, 60)
        ' AdvancedConstant_23 holds c20, the D^4·s^3 coefficient, used only by
        ' AdvancedMultiply_32.
        AdvancedConstant_23.SingleValue = -0.009416123F
        AdvancedConstant_23.Bounds = New Drawing.Rectangle(12, 792, 96, 12)
        TextShape_20.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_20.Text = "20"
        TextShape_20.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_20.BorderVisible = True
        TextShape_20.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_20.Bounds = New Drawing.Rectangle(12, 804, 48, 26)
        AdvancedPower_3.Bounds = New Drawing.Rectangle(264, 816, 108, 60)
        ' Label 21 is the D^5 coefficient, even though it is declared after
        ' AdvancedConstant_23. AdvancedConstant_26, _27 and _29 follow as labels 22 to 24. At
        ' D = 10 this small value alone contributes about -1.536.
        AdvancedConstant_24.SingleValue = -1.536341E-05F
        AdvancedConstant_24.Bounds = New Drawing.Rectangle(12, 828, 96, 12)
        TextShape_21.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_21.Text = "21"
        TextShape_21.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_21.BorderVisible = True
        TextShape_21.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_21.Bounds = New Drawing.Rectangle(12, 840, 48, 26)
        AdvancedMultiply_17.Bounds = New Drawing.Rectangle(444, 840, 96, 60)
        ' AdvancedConstant_25 is the exponent 3 for AdvancedPower_3, the D^3 block.
        AdvancedConstant_25.SingleValue = 3.0F
        AdvancedConstant_25.Bounds = New Drawing.Rectangle(144, 852, 96, 12)
        ' AdvancedConstant_26 holds c22, the D^5·s coefficient, used only by AdvancedMultiply_40.
        AdvancedConstant_26.SingleValue = 0.0001080559F
        AdvancedConstant_26.Bounds = New Drawing.Rectangle(12, 864, 96, 12)
        AdvancedMultiply_18.Bounds = New Drawing.Rectangle(600, 864, 96, 60)
        AdvancedAdd_3.Bounds = New Drawing.Rectangle(756, 864, 96, 96)
        TextShape_22.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_22.Text = "22"
        TextShape_22.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_22.BorderVisible = True
        TextShape_22.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_22.Bounds = New Drawing.Rectangle(12, 876, 48, 26)
        AdvancedPower_4.Bounds = New Drawing.Rectangle(264, 876, 108, 60)
        ' AdvancedConstant_27 holds c23, the D^5·s^2 coefficient, used only by
        ' AdvancedMultiply_42.
        AdvancedConstant_27.SingleValue = -0.0001941577F
        AdvancedConstant_27.Bounds = New Drawing.Rectangle(12, 900, 96, 12)
        AdvancedMultiply_19.Bounds = New Drawing.Rectangle(444, 900, 96, 60)
        TextShape_23.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_23.Text = "23"
        TextShape_23.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_23.BorderVisible = True
        TextShape_23.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_23.Bounds = New Drawing.Rectangle(12, 912, 48, 26)
        ' AdvancedConstant_28 is the exponent 4 for AdvancedPower_4, the D^4 block.
        AdvancedConstant_28.SingleValue = 4.0F
        AdvancedConstant_28.Bounds = New Drawing.Rectangle(156, 912, 96, 12)
        AdvancedMultiply_20.Bounds = New Drawing.Rectangle(600, 924, 96, 60)
        ' AdvancedConstant_29 holds c24, the D^5·s^3 coefficient, used only by
        ' AdvancedMultiply_44.
        AdvancedConstant_29.SingleValue = 7.42983E-05F
        AdvancedConstant_29.Bounds = New Drawing.Rectangle(12, 936, 96, 12)
        TextShape_24.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_24.Text = "24"
        TextShape_24.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_24.BorderVisible = True
        TextShape_24.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_24.Bounds = New Drawing.Rectangle(12, 948, 48, 26)
        AdvancedMultiply_21.Bounds = New Drawing.Rectangle(444, 960, 96, 60)
        ' Label 25 is the D^6 coefficient. AdvancedConstant_31, _33 and _35 follow as labels
        ' 26 to 28.
        AdvancedConstant_30.SingleValue = 5.010111E-08F
        AdvancedConstant_30.Bounds = New Drawing.Rectangle(12, 972, 96, 12)
        AdvancedPower_5.Bounds = New Drawing.Rectangle(276, 972, 108, 60)
        TextShape_25.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_25.Text = "25"
        TextShape_25.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_25.BorderVisible = True
        TextShape_25.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_25.Bounds = New Drawing.Rectangle(12, 984, 48, 26)
        AdvancedMultiply_22.Bounds = New Drawing.Rectangle(600, 984, 96, 60)
        ' AdvancedConstant_31 holds c26, the D^6·s coefficient, used only by AdvancedMultiply_33.
        AdvancedConstant_31.SingleValue = -3.455426E-07F
        AdvancedConstant_31.Bounds = New Drawing.Rectangle(12, 1008, 96, 12)
        ' AdvancedConstant_32 is the exponent 5 for AdvancedPower_5, the D^5 block.
        AdvancedConstant_32.SingleValue = 5.0F
        AdvancedConstant_32.Bounds = New Drawing.Rectangle(156, 1008, 96, 12)
        TextShape_26.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_26.Text = "26"
        TextShape_26.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_26.BorderVisible = True
        TextShape_26.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_26.Bounds = New Drawing.Rectangle(12, 1020, 48, 26)
        AdvancedMultiply_23.Bounds = New Drawing.Rectangle(444, 1020, 96, 60)
        AdvancedPower_6.Bounds = New Drawing.Rectangle(276, 1032, 108, 60)
        ' AdvancedConstant_33 holds c27, the D^6·s^2 coefficient, used only by
        ' AdvancedMultiply_35.
        AdvancedConstant_33.SingleValue = 5.97116E-07F
        AdvancedConstant_33.Bounds = New Drawing.Rectangle(12, 1044, 96, 12)
        TextShape_27.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_27.Text = "27"
        TextShape_27.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_27.BorderVisible = True
        TextShape_27.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_27.Bounds = New Drawing.Rectangle(12, 1056, 48, 26)
        ' AdvancedConstant_34 is the exponent 6 for AdvancedPower_6, the D^6 block.
        AdvancedConstant_34.SingleValue = 6.0F
        AdvancedConstant_34.Bounds = New Drawing.Rectangle(156, 1068, 96, 12)
        ' AdvancedConstant_35 holds c28, the D^6·s^3 coefficient and the last of the 28, used only
        ' by AdvancedMultiply_39.
        AdvancedConstant_35.SingleValue = -2.185463E-07F
        AdvancedConstant_35.Bounds = New Drawing.Rectangle(12, 1080, 96, 12)
        AdvancedMultiply_24.Bounds = New Drawing.Rectangle(444, 1080, 96, 60)
        TextShape_28.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        TextShape_28.Text = "28"
        TextShape_28.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        TextShape_28.BorderVisible = True
        TextShape_28.Font = New Drawing.Font("Arial", 16.0F, Drawing.FontStyle.Regular)
        TextShape_28.Bounds = New Drawing.Rectangle(12, 1092, 48, 26)
        AdvancedMultiply_25.Bounds = New Drawing.Rectangle(600, 1104, 96, 60)
        AdvancedAdd_4.Bounds = New Drawing.Rectangle(780, 1128, 96, 96)
        AdvancedMultiply_26.Bounds = New Drawing.Rectangle(444, 1140, 96, 60)
        AdvancedMultiply_27.Bounds = New Drawing.Rectangle(600, 1164, 96, 60)
        AdvancedMultiply_28.Bounds = New Drawing.Rectangle(444, 1200, 96, 60)
        ' AdvancedMultiply_29, _33, _35 and _39 form c·D^6 in the column at x = 36, and _30, _34
        ' and _37 apply the s factors in the column at x = 192.
        AdvancedMultiply_29.Bounds = New Drawing.Rectangle(36, 1212, 96, 60)
        AdvancedMultiply_30.Bounds = New Drawing.Rectangle(192, 1224, 96, 60)
        AdvancedMultiply_31.Bounds = New Drawing.Rectangle(600, 1224, 96, 60)
        ' AdvancedAdd_5 sums the D^6 group and AdvancedAdd_6, below it, the D^5 group. On the page
        ' their order follows the wiring, not the powers.
        AdvancedAdd_5.Bounds = New Drawing.Rectangle(780, 1236, 96, 96)
        AdvancedMultiply_32.Bounds = New Drawing.Rectangle(444, 1260, 96, 60)
        AdvancedMultiply_33.Bounds = New Drawing.Rectangle(36, 1272, 96, 60)
        AdvancedMultiply_34.Bounds = New Drawing.Rectangle(192, 1284, 96, 60)
        AdvancedMultiply_35.Bounds = New Drawing.Rectangle(36, 1332, 96, 60)
        AdvancedMultiply_36.Bounds = New Drawing.Rectangle(444, 1332, 96, 60)
        AdvancedMultiply_37.Bounds = New Drawing.Rectangle(192, 1344, 96, 60)
        AdvancedMultiply_38.Bounds = New Drawing.Rectangle(600, 1344, 96, 60)
        AdvancedAdd_6.Bounds = New Drawing.Rectangle(780, 1344, 96, 96)
        AdvancedMultiply_39.Bounds = New Drawing.Rectangle(36, 1392, 96, 60)
        AdvancedMultiply_40.Bounds = New Drawing.Rectangle(444, 1392, 96, 60)
        AdvancedMultiply_41.Bounds = New Drawing.Rectangle(600, 1404, 96, 60)
        AdvancedMultiply_42.Bounds = New Drawing.Rectangle(444, 1452, 96, 60)
        AdvancedMultiply_43.Bounds = New Drawing.Rectangle(600, 1464, 96, 60)
        ' AdvancedDivide_1, the multiplexer and the comparison sit at the bottom right, after the
        ' seven-Add chain.
        AdvancedDivide_1.Bounds = New Drawing.Rectangle(936, 1464, 96, 60)
        ' Final divisor. It is applied after the limit, so the limit value is divided too.
        ' With VP = 248.84 and D = 0, s = 1 and P = 143.73071, which gives an output of about
        ' 67.83.
        AdvancedConstant_36.SingleValue = 2.11888F
        AdvancedConstant_36.Bounds = New Drawing.Rectangle(816, 1500, 96, 12)
        AdvancedMultiply_44.Bounds = New Drawing.Rectangle(444, 1512, 96, 60)
        AdvancedMultiplexer.Bounds = New Drawing.Rectangle(972, 1548, 96, 72)
        AdvancedLessThan.Bounds = New Drawing.Rectangle(816, 1596, 120, 60)
        ' No SingleValue is set on this constant in this method, so it keeps whatever value
        ' the constant block starts with. The same output is both the threshold of the
        ' comparison and the value substituted, so the two cannot differ.
        AdvancedConstant_37.Bounds = New Drawing.Rectangle(636, 1680, 96, 12)

        ' Add the blocks to the shape list
        Me.Shapes.Add(AdvancedDivide)
        ' Shapes are added in the same order as they are declared, 130 in all: 102 blocks and 28
        ' labels.
        Me.Shapes.Add(AdvancedConstant)
        Me.Shapes.Add(AdvancedSquareroot)
        Me.Shapes.Add(AdvancedConstant_1)
        ' Labels are added to the drawing only; no link below refers to them.
        Me.Shapes.Add(TextShape_1)
        Me.Shapes.Add(AdvancedConstant_2)
        Me.Shapes.Add(TextShape_2)
        Me.Shapes.Add(AdvancedMultiply)
        Me.Shapes.Add(AdvancedConstant_3)
        Me.Shapes.Add(TextShape_3)
        Me.Shapes.Add(AdvancedAdd)
        Me.Shapes.Add(AdvancedConstant_4)
        Me.Shapes.Add(TextShape_4)
        Me.Shapes.Add(AdvancedMultiply_1)
        Me.Shapes.Add(AdvancedConstant_5)
        Me.Shapes.Add(TextShape_5)
        Me.Shapes.Add(AdvancedConstant_6)
        Me.Shapes.Add(AdvancedMultiply_2)
        Me.Shapes.Add(AdvancedAdd_1)
        Me.Shapes.Add(TextShape_6)
        Me.Shapes.Add(AdvancedConstant_7)
        Me.Shapes.Add(AdvancedPower)
        Me.Shapes.Add(TextShape_7)
        Me.Shapes.Add(AdvancedMultiply_3)
        Me.Shapes.Add(AdvancedConstant_8)
        Me.Shapes.Add(AdvancedConstant_9)
        Me.Shapes.Add(TextShape_8)
        Me.Shapes.Add(AdvancedMultiply_4)
        Me.Shapes.Add(AdvancedConstant_10)
        Me.Shapes.Add(AdvancedConstant_11)
        Me.Shapes.Add(TextShape_9)
        Me.Shapes.Add(AdvancedMultiply_5)
        Me.Shapes.Add(AdvancedConstant_12)
        Me.Shapes.Add(AdvancedPower_1)
        Me.Shapes.Add(TextShape_10)
        Me.Shapes.Add(AdvancedMultiply_6)
        Me.Shapes.Add(AdvancedConstant_13)
        Me.Shapes.Add(AdvancedMultiply_7)
        Me.Shapes.Add(TextShape_11)
        Me.Shapes.Add(AdvancedConstant_14)
        Me.Shapes.Add(AdvancedMultiply_8)
        Me.Shapes.Add(TextShape_12)
        Me.Shapes.Add(AdvancedMultiply_9)
        Me.Shapes.Add(AdvancedConstant_15)
        Me.Shapes.Add(TextShape_13)
        Me.Shapes.Add(AdvancedConstant_16)
        Me.Shapes.Add(TextShape_14)
        Me.Shapes.Add(AdvancedMultiply_10)
        Me.Shapes.Add(AdvancedAdd_2)
        Me.Shapes.Add(AdvancedConstant_17)
        Me.Shapes.Add(TextShape_15)
        Me.Shapes.Add(AdvancedMultiply_11)
        Me.Shapes.Add(AdvancedConstant_18)
        Me.Shapes.Add(TextShape_16)
        Me.Shapes.Add(AdvancedMultiply_12)
        Me.Shapes.Add(AdvancedConstant_19)
        Me.Shapes.Add(AdvancedMultiply_13)
        Me.Shapes.Add(TextShape_17)
        Me.Shapes.Add(AdvancedPower_2)
        Me.Shapes.Add(AdvancedConstant_20)
        Me.Shapes.Add(AdvancedMultiply_14)
        Me.Shapes.Add(TextShape_18)
        Me.Shapes.Add(AdvancedConstant_21)
        Me.Shapes.Add(AdvancedMultiply_15)
        Me.Shapes.Add(AdvancedConstant_22)
        Me.Shapes.Add(TextShape_19)
        Me.Shapes.Add(AdvancedMultiply_16)
        Me.Shapes.Add(AdvancedConstant_23)
        Me.Shapes.Add(TextShape_20)
        Me.Shapes.Add(AdvancedPower_3)
        Me.Shapes.Add(AdvancedConstant_24)
        Me.Shapes.Add(TextShape_21)
        Me.Shapes.Add(AdvancedMultiply_17)
        Me.Shapes.Add(AdvancedConstant_25)
        Me.Shapes.Add(AdvancedConstant_26)
        Me.Shapes.Add(AdvancedMultiply_18)
        Me.Shapes.Add(AdvancedAdd_3)
        Me.Shapes.Add(TextShape_22)
        Me.Shapes.Add(AdvancedPower_4)
        Me.Shapes.Add(AdvancedConstant_27)
        Me.Shapes.Add(AdvancedMultiply_19)
        Me.Shapes.Add(TextShape_23)
        Me.Shapes.Add(AdvancedConstant_28)
        Me.Shapes.Add(AdvancedMultiply_20)
        Me.Shapes.Add(AdvancedConstant_29)
        Me.Shapes.Add(TextShape_24)
        Me.Shapes.Add(AdvancedMultiply_21)
        Me.Shapes.Add(AdvancedConstant_30)
        Me.Shapes.Add(AdvancedPower_5)
        Me.Shapes.Add(TextShape_25)
        Me.Shapes.Add(AdvancedMultiply_22)
        Me.Shapes.Add(AdvancedConstant_31)
        Me.Shapes.Add(AdvancedConstant_32)
        Me.Shapes.Add(TextShape_26)
        Me.Shapes.Add(AdvancedMultiply_23)
        Me.Shapes.Add(AdvancedPower_6)
        Me.Shapes.Add(AdvancedConstant_33)
        Me.Shapes.Add(TextShape_27)
        Me.Shapes.Add(AdvancedConstant_34)
        Me.Shapes.Add(AdvancedConstant_35)
        Me.Shapes.Add(AdvancedMultiply_24)
        Me.Shapes.Add(TextShape_28)
        Me.Shapes.Add(AdvancedMultiply_25)
        Me.Shapes.Add(AdvancedAdd_4)
        Me.Shapes.Add(AdvancedMultiply_26)
        Me.Shapes.Add(AdvancedMultiply_27)
        Me.Shapes.Add(AdvancedMultiply_28)
        Me.Shapes.Add(AdvancedMultiply_29)
        Me.Shapes.Add(AdvancedMultiply_30)
        Me.Shapes.Add(AdvancedMultiply_31)
        Me.Shapes.Add(AdvancedAdd_5)
        Me.Shapes.Add(AdvancedMultiply_32)
        Me.Shapes.Add(AdvancedMultiply_33)
        Me.Shapes.Add(AdvancedMultiply_34)
        Me.Shapes.Add(AdvancedMultiply_35)
        Me.Shapes.Add(AdvancedMultiply_36)
        Me.Shapes.Add(AdvancedMultiply_37)
        Me.Shapes.Add(AdvancedMultiply_38)
        Me.Shapes.Add(AdvancedAdd_6)
        Me.Shapes.Add(AdvancedMultiply_39)
        Me.Shapes.Add(AdvancedMultiply_40)
        Me.Shapes.Add(AdvancedMultiply_41)
        Me.Shapes.Add(AdvancedMultiply_42)
        Me.Shapes.Add(AdvancedMultiply_43)
        Me.Shapes.Add(AdvancedDivide_1)
        Me.Shapes.Add(AdvancedConstant_36)
        Me.Shapes.Add(AdvancedMultiply_44)
        Me.Shapes.Add(AdvancedMultiplexer)
        Me.Shapes.Add(AdvancedLessThan)
        Me.Shapes.Add(AdvancedConstant_37)

        ' ...and connect the blocks
        Block.CreateLink(AdvancedDivide.OutputPorts("Output"), AdvancedSquareroot.InputPorts("Input"))
        ' The velocity pressure reaches Input1 through the link at the end and 248.84 reaches
        ' Input2, giving VP / 248.84. Swapping the two ports would invert the ratio.
        Block.CreateLink(AdvancedConstant.OutputPorts("Output"), AdvancedDivide.InputPorts("Input2"))
        ' s feeds nine inputs: the s-times-coefficient product of every D group, plus the two
        ' Power blocks that build s^2 and s^3.
        Block.CreateLink(AdvancedSquareroot.OutputPorts("Output"), AdvancedMultiply.InputPorts("Input2"))
        ' AdvancedPower and AdvancedPower_1 take s here and get their exponents from
        ' AdvancedConstant_9 and AdvancedConstant_11 further down. Linking either one to D instead
        ' would change the s^2 or s^3 terms of all seven groups.
        Block.CreateLink(AdvancedSquareroot.OutputPorts("Output"), AdvancedPower.InputPorts("Input"))
        Block.CreateLink(AdvancedSquareroot.OutputPorts("Output"), AdvancedPower_1.InputPorts("Input"))
        ' AdvancedMultiply_5 gets s for the D·s product of the D^1 group. AdvancedMultiply_11,
        ' _18, _25, _38 and _30 get it as the last factor of the D^2, D^3, D^4, D^5 and D^6 s
        ' terms.
        Block.CreateLink(AdvancedSquareroot.OutputPorts("Output"), AdvancedMultiply_5.InputPorts("Input2"))
        Block.CreateLink(AdvancedSquareroot.OutputPorts("Output"), AdvancedMultiply_11.InputPorts("Input2"))
        Block.CreateLink(AdvancedSquareroot.OutputPorts("Output"), AdvancedMultiply_18.InputPorts("Input2"))
        Block.CreateLink(AdvancedSquareroot.OutputPorts("Output"), AdvancedMultiply_25.InputPorts("Input2"))
        Block.CreateLink(AdvancedSquareroot.OutputPorts("Output"), AdvancedMultiply_38.InputPorts("Input2"))
        Block.CreateLink(AdvancedSquareroot.OutputPorts("Output"), AdvancedMultiply_30.InputPorts("Input2"))
        ' AdvancedAdd sums the D^0 group, c1 + c2·s + c3·s^2 + c4·s^3, on Input1 to Input4.
        Block.CreateLink(AdvancedConstant_1.OutputPorts("Output"), AdvancedAdd.InputPorts("Input1"))
        ' c2, c3 and c4 each enter Input1 of their product, whose Input2 carries s, s^2 or s^3.
        Block.CreateLink(AdvancedConstant_2.OutputPorts("Output"), AdvancedMultiply.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply.OutputPorts("Output"), AdvancedAdd.InputPorts("Input2"))
        Block.CreateLink(AdvancedConstant_3.OutputPorts("Output"), AdvancedMultiply_1.InputPorts("Input1"))
        ' Each later Add takes the previous partial sum on Input1 and the four terms of one D
        ' group on Input2 to Input5. AdvancedAdd_1 adds the D^1 group, _2 adds D^2, _3 adds
        ' D^3, _4 adds D^4, _5 adds D^6 and _6 adds D^5. The D^6 group is added before the D^5
        ' group, which does not change the sum beyond rounding.
        Block.CreateLink(AdvancedAdd.OutputPorts("Output"), AdvancedAdd_1.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_4.OutputPorts("Output"), AdvancedMultiply_2.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_1.OutputPorts("Output"), AdvancedAdd.InputPorts("Input3"))
        Block.CreateLink(AdvancedConstant_5.OutputPorts("Output"), AdvancedMultiply_3.InputPorts("Input2"))
        Block.CreateLink(AdvancedConstant_6.OutputPorts("Output"), AdvancedMultiply_4.InputPorts("Input2"))
        Block.CreateLink(AdvancedMultiply_2.OutputPorts("Output"), AdvancedAdd.InputPorts("Input4"))
        Block.CreateLink(AdvancedAdd_1.OutputPorts("Output"), AdvancedAdd_2.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_7.OutputPorts("Output"), AdvancedMultiply_6.InputPorts("Input2"))
        ' s^2 feeds the D^0 term and the s^2 product of every other D group. s^3 is spread the
        ' same way below.
        Block.CreateLink(AdvancedPower.OutputPorts("Output"), AdvancedMultiply_1.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower.OutputPorts("Output"), AdvancedMultiply_7.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower.OutputPorts("Output"), AdvancedMultiply_13.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower.OutputPorts("Output"), AdvancedMultiply_20.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower.OutputPorts("Output"), AdvancedMultiply_27.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower.OutputPorts("Output"), AdvancedMultiply_41.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower.OutputPorts("Output"), AdvancedMultiply_34.InputPorts("Input2"))
        ' The D^1 terms reach AdvancedAdd_1 through Input2 to Input5 in the order c5·D, c6·D·s,
        ' c7·D·s^2 and c8·D·s^3.
        Block.CreateLink(AdvancedMultiply_3.OutputPorts("Output"), AdvancedAdd_1.InputPorts("Input2"))
        Block.CreateLink(AdvancedConstant_8.OutputPorts("Output"), AdvancedMultiply_8.InputPorts("Input2"))
        ' AdvancedConstant_9 supplies the exponent 2 for s^2, and AdvancedConstant_11, linked just
        ' below, supplies 3 for s^3.
        Block.CreateLink(AdvancedConstant_9.OutputPorts("Output"), AdvancedPower.InputPorts("Exponent"))
        Block.CreateLink(AdvancedMultiply_4.OutputPorts("Output"), AdvancedAdd_1.InputPorts("Input3"))
        ' c9 enters Input1 of AdvancedMultiply_10, whose Input2 gets D^2 further down. Each D^2 to
        ' D^6 coefficient likewise enters on Input1.
        Block.CreateLink(AdvancedConstant_10.OutputPorts("Output"), AdvancedMultiply_10.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_11.OutputPorts("Output"), AdvancedPower_1.InputPorts("Exponent"))
        ' D·s multiplied by 157.9694 gives the label 6 term.
        Block.CreateLink(AdvancedMultiply_5.OutputPorts("Output"), AdvancedMultiply_4.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_12.OutputPorts("Output"), AdvancedMultiply_12.InputPorts("Input1"))
        Block.CreateLink(AdvancedPower_1.OutputPorts("Output"), AdvancedMultiply_2.InputPorts("Input2"))
        ' Through AdvancedMultiply_9, s^3 also reaches the D^1 group; the remaining s^3 products
        ' serve D^2 to D^6.
        Block.CreateLink(AdvancedPower_1.OutputPorts("Output"), AdvancedMultiply_9.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_1.OutputPorts("Output"), AdvancedMultiply_15.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_1.OutputPorts("Output"), AdvancedMultiply_22.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_1.OutputPorts("Output"), AdvancedMultiply_31.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_1.OutputPorts("Output"), AdvancedMultiply_43.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_1.OutputPorts("Output"), AdvancedMultiply_37.InputPorts("Input2"))
        Block.CreateLink(AdvancedMultiply_6.OutputPorts("Output"), AdvancedAdd_1.InputPorts("Input4"))
        Block.CreateLink(AdvancedConstant_13.OutputPorts("Output"), AdvancedMultiply_14.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_7.OutputPorts("Output"), AdvancedMultiply_6.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_14.OutputPorts("Output"), AdvancedMultiply_16.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_8.OutputPorts("Output"), AdvancedAdd_1.InputPorts("Input5"))
        Block.CreateLink(AdvancedMultiply_9.OutputPorts("Output"), AdvancedMultiply_8.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_15.OutputPorts("Output"), AdvancedMultiply_17.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_16.OutputPorts("Output"), AdvancedMultiply_19.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_10.OutputPorts("Output"), AdvancedAdd_2.InputPorts("Input2"))
        ' Each Add passes its output to Input1 of the next, so the partial sum runs along
        ' AdvancedAdd, _1, _2, _3, _4, _5 and _6, and only the last one reaches the limit stage.
        Block.CreateLink(AdvancedAdd_2.OutputPorts("Output"), AdvancedAdd_3.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_17.OutputPorts("Output"), AdvancedMultiply_21.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_11.OutputPorts("Output"), AdvancedAdd_2.InputPorts("Input3"))
        Block.CreateLink(AdvancedConstant_18.OutputPorts("Output"), AdvancedMultiply_23.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_12.OutputPorts("Output"), AdvancedMultiply_11.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_19.OutputPorts("Output"), AdvancedMultiply_24.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_13.OutputPorts("Output"), AdvancedAdd_2.InputPorts("Input4"))
        ' D^2 feeds the four products of the D^2 group. From D^2 on, the coefficient is
        ' multiplied by the power of D first and that result by s^i.
        Block.CreateLink(AdvancedPower_2.OutputPorts("Output"), AdvancedMultiply_10.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_2.OutputPorts("Output"), AdvancedMultiply_12.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_2.OutputPorts("Output"), AdvancedMultiply_14.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_2.OutputPorts("Output"), AdvancedMultiply_16.InputPorts("Input2"))
        Block.CreateLink(AdvancedConstant_20.OutputPorts("Output"), AdvancedMultiply_26.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_14.OutputPorts("Output"), AdvancedMultiply_13.InputPorts("Input1"))
        ' AdvancedConstant_21 supplies the exponent 2 to AdvancedPower_2. The other D exponents
        ' follow in the links for AdvancedPower_3 to _6.
        Block.CreateLink(AdvancedConstant_21.OutputPorts("Output"), AdvancedPower_2.InputPorts("Exponent"))
        Block.CreateLink(AdvancedMultiply_15.OutputPorts("Output"), AdvancedAdd_2.InputPorts("Input5"))
        Block.CreateLink(AdvancedConstant_22.OutputPorts("Output"), AdvancedMultiply_28.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_16.OutputPorts("Output"), AdvancedMultiply_15.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_23.OutputPorts("Output"), AdvancedMultiply_32.InputPorts("Input1"))
        ' The same pattern holds for D^3 here, D^4 from AdvancedPower_4, D^5 from
        ' AdvancedPower_5 and D^6 from AdvancedPower_6.
        Block.CreateLink(AdvancedPower_3.OutputPorts("Output"), AdvancedMultiply_17.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_3.OutputPorts("Output"), AdvancedMultiply_19.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_3.OutputPorts("Output"), AdvancedMultiply_21.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_3.OutputPorts("Output"), AdvancedMultiply_23.InputPorts("Input2"))
        ' c21 goes to AdvancedMultiply_36, whose product enters AdvancedAdd_6 directly as the D^5
        ' term with no s.
        Block.CreateLink(AdvancedConstant_24.OutputPorts("Output"), AdvancedMultiply_36.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_17.OutputPorts("Output"), AdvancedAdd_3.InputPorts("Input2"))
        Block.CreateLink(AdvancedConstant_25.OutputPorts("Output"), AdvancedPower_3.InputPorts("Exponent"))
        Block.CreateLink(AdvancedConstant_26.OutputPorts("Output"), AdvancedMultiply_40.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_18.OutputPorts("Output"), AdvancedAdd_3.InputPorts("Input3"))
        ' AdvancedAdd_3 hands its sum to AdvancedAdd_4, so the D^0 to D^3 groups are complete at
        ' this point.
        Block.CreateLink(AdvancedAdd_3.OutputPorts("Output"), AdvancedAdd_4.InputPorts("Input1"))
        Block.CreateLink(AdvancedPower_4.OutputPorts("Output"), AdvancedMultiply_24.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_4.OutputPorts("Output"), AdvancedMultiply_26.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_4.OutputPorts("Output"), AdvancedMultiply_28.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_4.OutputPorts("Output"), AdvancedMultiply_32.InputPorts("Input2"))
        Block.CreateLink(AdvancedConstant_27.OutputPorts("Output"), AdvancedMultiply_42.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_19.OutputPorts("Output"), AdvancedMultiply_18.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_28.OutputPorts("Output"), AdvancedPower_4.InputPorts("Exponent"))
        Block.CreateLink(AdvancedMultiply_20.OutputPorts("Output"), AdvancedAdd_3.InputPorts("Input4"))
        Block.CreateLink(AdvancedConstant_29.OutputPorts("Output"), AdvancedMultiply_44.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_21.OutputPorts("Output"), AdvancedMultiply_20.InputPorts("Input1"))
        ' c25 goes to AdvancedMultiply_29, the D^6 term with no s, which enters AdvancedAdd_5
        ' directly.
        Block.CreateLink(AdvancedConstant_30.OutputPorts("Output"), AdvancedMultiply_29.InputPorts("Input1"))
        Block.CreateLink(AdvancedPower_5.OutputPorts("Output"), AdvancedMultiply_36.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_5.OutputPorts("Output"), AdvancedMultiply_40.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_5.OutputPorts("Output"), AdvancedMultiply_42.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_5.OutputPorts("Output"), AdvancedMultiply_44.InputPorts("Input2"))
        Block.CreateLink(AdvancedMultiply_22.OutputPorts("Output"), AdvancedAdd_3.InputPorts("Input5"))
        Block.CreateLink(AdvancedConstant_31.OutputPorts("Output"), AdvancedMultiply_33.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_32.OutputPorts("Output"), AdvancedPower_5.InputPorts("Exponent"))
        Block.CreateLink(AdvancedMultiply_23.OutputPorts("Output"), AdvancedMultiply_22.InputPorts("Input1"))
        Block.CreateLink(AdvancedPower_6.OutputPorts("Output"), AdvancedMultiply_29.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_6.OutputPorts("Output"), AdvancedMultiply_35.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_6.OutputPorts("Output"), AdvancedMultiply_39.InputPorts("Input2"))
        Block.CreateLink(AdvancedPower_6.OutputPorts("Output"), AdvancedMultiply_33.InputPorts("Input2"))
        Block.CreateLink(AdvancedConstant_33.OutputPorts("Output"), AdvancedMultiply_35.InputPorts("Input1"))
        Block.CreateLink(AdvancedConstant_34.OutputPorts("Output"), AdvancedPower_6.InputPorts("Exponent"))
        Block.CreateLink(AdvancedConstant_35.OutputPorts("Output"), AdvancedMultiply_39.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_24.OutputPorts("Output"), AdvancedAdd_4.InputPorts("Input2"))
        Block.CreateLink(AdvancedMultiply_25.OutputPorts("Output"), AdvancedAdd_4.InputPorts("Input3"))
        ' AdvancedAdd_4 passes the sum of the D^0 to D^4 groups to AdvancedAdd_5.
        Block.CreateLink(AdvancedAdd_4.OutputPorts("Output"), AdvancedAdd_5.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_26.OutputPorts("Output"), AdvancedMultiply_25.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_27.OutputPorts("Output"), AdvancedAdd_4.InputPorts("Input4"))
        Block.CreateLink(AdvancedMultiply_28.OutputPorts("Output"), AdvancedMultiply_27.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_29.OutputPorts("Output"), AdvancedAdd_5.InputPorts("Input2"))
        Block.CreateLink(AdvancedMultiply_30.OutputPorts("Output"), AdvancedAdd_5.InputPorts("Input3"))
        Block.CreateLink(AdvancedMultiply_31.OutputPorts("Output"), AdvancedAdd_4.InputPorts("Input5"))
        ' AdvancedAdd_5 passes its sum to AdvancedAdd_6, which adds the D^5 terms and gives P.
        Block.CreateLink(AdvancedAdd_5.OutputPorts("Output"), AdvancedAdd_6.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_32.OutputPorts("Output"), AdvancedMultiply_31.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_33.OutputPorts("Output"), AdvancedMultiply_30.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_34.OutputPorts("Output"), AdvancedAdd_5.InputPorts("Input4"))
        Block.CreateLink(AdvancedMultiply_35.OutputPorts("Output"), AdvancedMultiply_34.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_36.OutputPorts("Output"), AdvancedAdd_6.InputPorts("Input2"))
        Block.CreateLink(AdvancedMultiply_37.OutputPorts("Output"), AdvancedAdd_5.InputPorts("Input5"))
        Block.CreateLink(AdvancedMultiply_38.OutputPorts("Output"), AdvancedAdd_6.InputPorts("Input3"))
        ' P is the finished sum. Its terms reach into the hundreds and largely cancel. At s =
        ' 1 and D = 10 the seven group sums are about 143.73, -508.51, 510.68, -181.47, 32.73,
        ' -2.72 and 0.08, which leaves P near -5.48. A small change to one coefficient can
        ' move P a lot, and for a sum like this the lower limit decides the output.
        Block.CreateLink(AdvancedAdd_6.OutputPorts("Output"), AdvancedLessThan.InputPorts("Input1"))
        Block.CreateLink(AdvancedAdd_6.OutputPorts("Output"), AdvancedMultiplexer.InputPorts("Input0"))
        ' AdvancedMultiply_39 feeds c28·D^6 to AdvancedMultiply_37, which applies s^3 and fills
        ' AdvancedAdd_5.Input5. AdvancedMultiply_40 feeds c22·D^5 to AdvancedMultiply_38 for the s
        ' factor.
        Block.CreateLink(AdvancedMultiply_39.OutputPorts("Output"), AdvancedMultiply_37.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_40.OutputPorts("Output"), AdvancedMultiply_38.InputPorts("Input1"))
        ' AdvancedMultiply_41 and _43 fill the last two inputs of AdvancedAdd_6 with the D^5·s^2
        ' and D^5·s^3 terms.
        Block.CreateLink(AdvancedMultiply_41.OutputPorts("Output"), AdvancedAdd_6.InputPorts("Input4"))
        Block.CreateLink(AdvancedMultiply_42.OutputPorts("Output"), AdvancedMultiply_41.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiply_43.OutputPorts("Output"), AdvancedAdd_6.InputPorts("Input5"))
        ' This is the only link to the exported output, so the result is always the
        ' multiplexer output divided by 2.11888.
        Block.CreateLink(AdvancedDivide_1.OutputPorts("Output"), Me.OutputPorts("Airflow Calculation"))
        ' The divisor must stay on Input2, since the limited sum arrives on Input1 from the
        ' multiplexer. With the two swapped, the block would compute 2.11888 divided by the sum.
        Block.CreateLink(AdvancedConstant_36.OutputPorts("Output"), AdvancedDivide_1.InputPorts("Input2"))
        Block.CreateLink(AdvancedMultiply_44.OutputPorts("Output"), AdvancedMultiply_43.InputPorts("Input1"))
        Block.CreateLink(AdvancedMultiplexer.OutputPorts("Output"), AdvancedDivide_1.InputPorts("Input1"))
        ' The comparison is true when P is below AdvancedConstant_37, and its output drives
        ' Select. If a true Select passes Input1, the stage outputs AdvancedConstant_37 in
        ' that case and P from Input0 otherwise, so the value leaving this stage is never
        ' below AdvancedConstant_37.
        Block.CreateLink(AdvancedLessThan.OutputPorts("Output"), AdvancedMultiplexer.InputPorts("Select"))
        ' With P on Input1 and AdvancedConstant_37 on Input2, the comparison tests P against the
        ' limit. Exchanging the two inputs would test the limit against P instead.
        Block.CreateLink(AdvancedConstant_37.OutputPorts("Output"), AdvancedLessThan.InputPorts("Input2"))
        ' The constant that serves as the threshold is also the substitute value on Input1.
        Block.CreateLink(AdvancedConstant_37.OutputPorts("Output"), AdvancedMultiplexer.InputPorts("Input1"))
        ' Velocity pressure has one use, the first divide; every other effect of it comes
        ' through s.
        Block.CreateLink(Me.InputPorts("Velocity Pressure"), AdvancedDivide.InputPorts("Input1"))
        ' Damper position feeds four D^1 products directly, for the s^0 to s^3 terms, and five
        ' Power blocks for D^2 to D^6. It is used as given, with no scaling before the
        ' products.
        Block.CreateLink(Me.InputPorts("Damper Position"), AdvancedMultiply_3.InputPorts("Input1"))
        ' D enters unscaled. A negative D therefore changes the sign of the odd-power terms in D,
        ' D^3 and D^5 and leaves the D^2, D^4 and D^6 terms as they are, provided the Power blocks
        ' give ordinary powers of a negative base.
        Block.CreateLink(Me.InputPorts("Damper Position"), AdvancedMultiply_5.InputPorts("Input1"))
        Block.CreateLink(Me.InputPorts("Damper Position"), AdvancedMultiply_7.InputPorts("Input1"))
        Block.CreateLink(Me.InputPorts("Damper Position"), AdvancedMultiply_9.InputPorts("Input1"))
        ' These are the powers of D from 2 to 6, with exponents set by AdvancedConstant_21,
        ' _25, _28, _32 and _34. At D = 10 the D^6 coefficients, though near 1E-07, are
        ' multiplied by 1,000,000, so they still move the sum.
        Block.CreateLink(Me.InputPorts("Damper Position"), AdvancedPower_2.InputPorts("Input"))
        ' Each Power block takes D directly rather than a lower power of D, so the five powers of
        ' D do not depend on one another and each exponent constant can be changed on its own.
        Block.CreateLink(Me.InputPorts("Damper Position"), AdvancedPower_6.InputPorts("Input"))
        Block.CreateLink(Me.InputPorts("Damper Position"), AdvancedPower_5.InputPorts("Input"))
        Block.CreateLink(Me.InputPorts("Damper Position"), AdvancedPower_3.InputPorts("Input"))
        Block.CreateLink(Me.InputPorts("Damper Position"), AdvancedPower_4.InputPorts("Input"))

    End Sub
End Class
