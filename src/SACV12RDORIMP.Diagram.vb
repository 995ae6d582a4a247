Imports System.Drawing

Partial Public Class SACV12RDORIMP
    Inherits Distech.Gpl.Model.Shapes.Blocks.CompositeBlock


#Region " Blocks "
    ''' <summary>
    ''' Builds the airflow block purely as a wired diagram; no arithmetic runs in this method. The
    ''' wiring evaluates a fitted polynomial: the sum of c(k) * d^i * s^j for i = 0..6 and j = 0..3,
    ''' where s is the square root of Velocity Pressure, d is Damper Position and k = 4*i + j + 1.
    ''' The result is then checked against the constant in m_Element98 before it reaches the output.
    ''' </summary>
    Public Sub CreateBlocks()
        ' The page must contain every shape. The widest extent is x 960 + 96 = 1056 and the lowest
        ' is y 1680 + 12 = 1692, so moving blocks further right or down needs a larger page.
        Me.PageSize = New Size(1100, 1700)

        ' m_Element1 is the only block that receives Velocity Pressure. Every s^j term comes from
        ' its output, so the curve depends on the root of the pressure, not on the pressure
        ' itself.
        Dim m_Element1 As New Distech.Gpl.Model.Shapes.Blocks.SquareRoot
        ' The TextShape elements are captions and are never linked. Caption "n" marks the n-th of
        ' the 28 coefficients (k above), so the captions and constants must move together.
        Dim m_ElementText1 As New Distech.Gpl.Model.Shapes.TextShape
        ' Declarations follow each shape's vertical position on the page, top to bottom, so the
        ' numbers in the names track the layout rather than the formula. For example, m_Element2
        ' holds coefficient 1, m_Element9 coefficient 5 and m_Element73 coefficient 28. A block's
        ' role is found through its links, not its number.
        Dim m_Element2 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText2 As New Distech.Gpl.Model.Shapes.TextShape
        ' Multiplier for the c2*s term. Input1 takes coefficient 2 from m_Element4 and Input2
        ' takes the root, and the product enters the row-0 adder at Input2.
        Dim m_Element3 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element4 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText3 As New Distech.Gpl.Model.Shapes.TextShape
        ' Row-0 adder. It uses only Input1 to Input4 because coefficient 1 needs no multiplier and
        ' arrives as a bare constant. Every later row adder uses Input1 to Input5.
        Dim m_Element5 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim m_Element6 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText4 As New Distech.Gpl.Model.Shapes.TextShape
        ' Forms c3*s^2 from coefficient 3 (m_Element6) and the s^2 Power block, and feeds Input3
        ' of the row-0 adder.
        Dim m_Element7 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element8 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText5 As New Distech.Gpl.Model.Shapes.TextShape
        Dim m_Element9 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Forms c4*s^3 from coefficient 4 (m_Element8) and the s^3 Power block m_Element22, and
        ' feeds Input4 of the row-0 adder.
        Dim m_Element10 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Row-1 adder. Input1 carries the row-0 total, and Inputs 2 to 5 carry c5*d, c6*d*s,
        ' c7*d*s^2 and c8*d*s^3.
        Dim m_Element11 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim m_ElementText6 As New Distech.Gpl.Model.Shapes.TextShape
        Dim m_Element12 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Power block that raises the root to the exponent supplied by m_Element16. Its single
        ' output is shared by seven multipliers, one per row.
        Dim m_Element13 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim m_ElementText7 As New Distech.Gpl.Model.Shapes.TextShape
        ' Forms c5*d, with Damper Position on Input1 and coefficient 5 on Input2.
        Dim m_Element14 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element15 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_Element16 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText8 As New Distech.Gpl.Model.Shapes.TextShape
        ' Multiplies the d*s product from m_Element20 by coefficient 6 and feeds Input3 of the
        ' row-1 adder.
        Dim m_Element17 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element18 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_Element19 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText9 As New Distech.Gpl.Model.Shapes.TextShape
        ' Forms d*s for row 1. Row 1 builds each d*s^j product before applying its coefficient,
        ' whereas rows 2 to 6 apply the coefficient to d^i first and multiply by s^j afterwards.
        Dim m_Element20 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element21 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Power block for s^3 with its exponent from m_Element19. Like m_Element13, it feeds one
        ' multiplier in each of the seven rows.
        Dim m_Element22 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim m_ElementText10 As New Distech.Gpl.Model.Shapes.TextShape
        ' Multiplies d*s^2 from m_Element25 by coefficient 7 and feeds Input4 of the row-1 adder.
        Dim m_Element23 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element24 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Forms d*s^2 from Damper Position and the s^2 output of m_Element13.
        Dim m_Element25 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_ElementText11 As New Distech.Gpl.Model.Shapes.TextShape
        Dim m_Element26 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Multiplies d*s^3 from m_Element28 by coefficient 8 and feeds Input5 of the row-1 adder.
        Dim m_Element27 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_ElementText12 As New Distech.Gpl.Model.Shapes.TextShape
        ' Forms d*s^3 from Damper Position and the s^3 output of m_Element22.
        Dim m_Element28 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element29 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText13 As New Distech.Gpl.Model.Shapes.TextShape
        Dim m_Element30 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText14 As New Distech.Gpl.Model.Shapes.TextShape
        ' Forms c9*d^2 from coefficient 9 and the d^2 Power block m_Element39. This is the row-2
        ' term with no s factor.
        Dim m_Element31 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Row-2 adder. It sums the row-1 total on Input1 with the four d^2 terms on Inputs 2 to 5.
        Dim m_Element32 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim m_Element33 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText15 As New Distech.Gpl.Model.Shapes.TextShape
        ' Multiplies c10*d^2 from m_Element36 by s and feeds Input3 of the row-2 adder.
        Dim m_Element34 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element35 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText16 As New Distech.Gpl.Model.Shapes.TextShape
        ' Forms c10*d^2. From here on each term follows the same two-step pattern: coefficient
        ' times d^i, then times s^j.
        Dim m_Element36 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element37 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Multiplies c11*d^2 from m_Element41 by s^2 and feeds Input4 of the row-2 adder.
        Dim m_Element38 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_ElementText17 As New Distech.Gpl.Model.Shapes.TextShape
        ' Power block for d^2, with its exponent from m_Element42. Its output feeds only the four
        ' row-2 multipliers.
        Dim m_Element39 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim m_Element40 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Forms c11*d^2.
        Dim m_Element41 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_ElementText18 As New Distech.Gpl.Model.Shapes.TextShape
        Dim m_Element42 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Multiplies c12*d^2 from m_Element45 by s^3, closing row 2 at Input5 of m_Element32.
        Dim m_Element43 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element44 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText19 As New Distech.Gpl.Model.Shapes.TextShape
        ' Forms c12*d^2.
        Dim m_Element45 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element46 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText20 As New Distech.Gpl.Model.Shapes.TextShape
        ' Power block for d^3, with its exponent from m_Element50. It is shared by the four row-3
        ' multipliers.
        Dim m_Element47 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim m_Element48 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText21 As New Distech.Gpl.Model.Shapes.TextShape
        ' Forms c13*d^3, the row-3 term without s.
        Dim m_Element49 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element50 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_Element51 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Multiplies c14*d^3 from m_Element56 by s.
        Dim m_Element52 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Row-3 adder. It takes the row-2 total on Input1 and the four d^3 terms on Inputs 2 to 5.
        Dim m_Element53 As New Distech.Gpl.Model.Shapes.Blocks.Add
        Dim m_ElementText22 As New Distech.Gpl.Model.Shapes.TextShape
        ' Power block for d^4, with its exponent from m_Element57.
        Dim m_Element54 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim m_Element55 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Forms c14*d^3.
        Dim m_Element56 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_ElementText23 As New Distech.Gpl.Model.Shapes.TextShape
        Dim m_Element57 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Multiplies c15*d^3 from m_Element60 by s^2.
        Dim m_Element58 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element59 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText24 As New Distech.Gpl.Model.Shapes.TextShape
        ' Forms c15*d^3.
        Dim m_Element60 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element61 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Power block for d^5, with its exponent from m_Element65.
        Dim m_Element62 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim m_ElementText25 As New Distech.Gpl.Model.Shapes.TextShape
        ' Multiplies c16*d^3 from m_Element66 by s^3, closing row 3.
        Dim m_Element63 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element64 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_Element65 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText26 As New Distech.Gpl.Model.Shapes.TextShape
        ' Forms c16*d^3.
        Dim m_Element66 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Power block for d^6, with its exponent from m_Element69.
        Dim m_Element67 As New Distech.Gpl.Model.Shapes.Blocks.Power
        Dim m_Element68 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_ElementText27 As New Distech.Gpl.Model.Shapes.TextShape
        Dim m_Element69 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim m_Element70 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Forms c17*d^4, the row-4 term without s.
        Dim m_Element71 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_ElementText28 As New Distech.Gpl.Model.Shapes.TextShape
        ' Multiplies c18*d^4 from m_Element75 by s.
        Dim m_Element72 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        Dim m_Element73 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Row-4 adder. It takes the row-3 total on Input1 and the four d^4 terms on Inputs 2 to 5.
        Dim m_Element74 As New Distech.Gpl.Model.Shapes.Blocks.Add
        ' Forms c18*d^4.
        Dim m_Element75 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Multiplies c19*d^4 from m_Element77 by s^2.
        Dim m_Element76 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Forms c19*d^4.
        Dim m_Element77 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Forms c25*d^6, the row-6 term without s.
        Dim m_Element78 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Multiplies c26*d^6 from m_Element83 by s.
        Dim m_Element79 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Multiplies c20*d^4 from m_Element82 by s^3, closing row 4.
        Dim m_Element80 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Adder for the d^6 row. It follows the row-4 adder in the chain, so row 6 is summed
        ' before row 5.
        Dim m_Element81 As New Distech.Gpl.Model.Shapes.Blocks.Add
        ' Forms c20*d^4.
        Dim m_Element82 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Forms c26*d^6.
        Dim m_Element83 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Multiplies c27*d^6 from m_Element85 by s^2.
        Dim m_Element84 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Forms c27*d^6.
        Dim m_Element85 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Forms c21*d^5, the row-5 term without s.
        Dim m_Element86 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Multiplies c28*d^6 from m_Element90 by s^3, closing the d^6 adder.
        Dim m_Element87 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Multiplies c22*d^5 from m_Element91 by s.
        Dim m_Element88 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Last adder in the chain. It adds the d^5 row to everything before it.
        Dim m_Element89 As New Distech.Gpl.Model.Shapes.Blocks.Add
        ' Forms c28*d^6.
        Dim m_Element90 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Forms c22*d^5.
        Dim m_Element91 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Multiplies c23*d^5 from m_Element93 by s^2.
        Dim m_Element92 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Forms c23*d^5.
        Dim m_Element93 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Multiplies c24*d^5 from m_Element95 by s^3.
        Dim m_Element94 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' Forms c24*d^5.
        Dim m_Element95 As New Distech.Gpl.Model.Shapes.Blocks.Multiply
        ' m_Element96, m_Element97 and m_Element98 form the output clamp. The polynomial sum is
        ' compared with m_Element98, and that same constant is passed in its place when the sum is
        ' lower.
        Dim m_Element96 As New Distech.Gpl.Model.Shapes.Blocks.Multiplexer
        ' Compares the polynomial sum on Input1 with the constant on Input2, producing the
        ' multiplexer's select signal.
        Dim m_Element97 As New Distech.Gpl.Model.Shapes.Blocks.LessThan
        Dim m_Element98 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' These port names also serve as lookup keys in Me.InputPorts and Me.OutputPorts further
        ' down. A rename here must be repeated in every CreateLink that uses the name, or the
        ' lookup will not find the port.
        Me.CreateExportedInput("Velocity Pressure", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New Point(60, 12))
        ' Damper Position is d in the formula and never passes through the square root.
        Me.CreateExportedInput("Damper Position", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New Point(60, 36))
        ' The exported output is driven only by the multiplexer, never directly by the polynomial
        ' sum.
        Me.CreateExportedOutput("Airflow Calculation", Distech.Gpl.Model.Shapes.Blocks.PortType.Numeric, New Point(996, 1380))
        ' Columns roughly follow the data flow: constants at x 12, exponents at x 132 to 156,
        ' Power blocks at x 240 to 276, most multipliers at x 444 and 600, row adders at x 648 to
        ' 780, and the clamp at x 816 to 960. The square root sits alone at x 576 near the top.
        m_Element1.Bounds = New Rectangle(576, 84, 96, 48)
        ' Captions 1 to 28 all use this same styling. Only Text and Bounds differ between them.
        m_ElementText1.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        ' This caption sits 24 units above its constant (y 120 against y 144). The same offset
        ' holds for captions 1 to 28, which is how each caption lines up with its coefficient.
        m_ElementText1.Text = "1"
        m_ElementText1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText1.BorderVisible = True
        m_ElementText1.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        ' Successive captions, like successive constants, are 36 units apart: constants run from y
        ' 144 to y 1116 in steps of 36. Inserting a coefficient therefore means shifting every
        ' later caption and constant by 36.
        m_ElementText1.Bounds = New Rectangle(12, 120, 48, 26)
        ' Coefficient 1, the constant term (d^0 s^0). It goes straight into the first adder with
        ' no multiplier.
        m_Element2.SingleValue = -33.05918
        ' Constants are drawn as 96 by 12 boxes at x 12. The exponent constants use the same size
        ' further right.
        m_Element2.Bounds = New Rectangle(12, 144, 96, 12)
        m_ElementText2.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText2.Text = "2"
        m_ElementText2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText2.BorderVisible = True
        m_ElementText2.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText2.Bounds = New Rectangle(12, 156, 48, 26)
        m_Element3.Bounds = New Rectangle(444, 168, 96, 60)
        ' Coefficient 2 multiplies s. With d = 0 every term carrying a d factor is zero, so only
        ' coefficients 1 to 4 remain. For example, Velocity Pressure 4 gives s = 2 and -33.05918 +
        ' 427.0807*2 - 1092.899*4 + 661.7222*8 = -33.05918 + 854.1614 - 4371.596 + 5293.7776 ≈
        ' 1743.28.
        m_Element4.SingleValue = 427.0807
        m_Element4.Bounds = New Rectangle(12, 180, 96, 12)
        m_ElementText3.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText3.Text = "3"
        m_ElementText3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText3.BorderVisible = True
        m_ElementText3.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText3.Bounds = New Rectangle(12, 192, 48, 26)
        ' This adder is 84 tall because it has four inputs. The five-input row adders are 96 tall.
        m_Element5.Bounds = New Rectangle(648, 204, 96, 84)
        ' Coefficient 3 multiplies s^2, taken from m_Element13.
        m_Element6.SingleValue = -1092.899
        m_Element6.Bounds = New Rectangle(12, 216, 96, 12)
        m_ElementText4.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText4.Text = "4"
        m_ElementText4.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText4.BorderVisible = True
        m_ElementText4.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText4.Bounds = New Rectangle(12, 228, 48, 26)
        m_Element7.Bounds = New Rectangle(444, 228, 96, 60)
        ' Coefficient 4 multiplies s^3, taken from m_Element22.
        m_Element8.SingleValue = 661.7222
        m_Element8.Bounds = New Rectangle(12, 252, 96, 12)
        m_ElementText5.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText5.Text = "5"
        m_ElementText5.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText5.BorderVisible = True
        m_ElementText5.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText5.Bounds = New Rectangle(12, 264, 48, 26)
        ' Coefficient 5 starts the d^1 row. Damper Position is multiplied by it directly, because
        ' the first power needs no Power block.
        m_Element9.SingleValue = 28.95549
        m_Element9.Bounds = New Rectangle(12, 288, 96, 12)
        m_Element10.Bounds = New Rectangle(444, 288, 96, 60)
        m_Element11.Bounds = New Rectangle(780, 288, 96, 96)
        m_ElementText6.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText6.Text = "6"
        m_ElementText6.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText6.BorderVisible = True
        m_ElementText6.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText6.Bounds = New Rectangle(12, 300, 48, 26)
        ' Coefficient 6 multiplies d*s. The product d*s is formed first in m_Element20.
        m_Element12.SingleValue = -255.854
        m_Element12.Bounds = New Rectangle(12, 324, 96, 12)
        ' Power blocks are 108 wide, while multipliers are 96 wide.
        m_Element13.Bounds = New Rectangle(252, 324, 108, 60)
        m_ElementText7.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText7.Text = "7"
        m_ElementText7.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText7.BorderVisible = True
        m_ElementText7.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText7.Bounds = New Rectangle(12, 336, 48, 26)
        m_Element14.Bounds = New Rectangle(444, 348, 96, 60)
        ' Coefficient 7 multiplies d*s^2, formed in m_Element25.
        m_Element15.SingleValue = 572.6233
        m_Element15.Bounds = New Rectangle(12, 360, 96, 12)
        ' This is the exponent for m_Element13. Its input is the square root, so the result is
        ' s^2. That equals Velocity Pressure whenever the pressure is not negative.
        m_Element16.SingleValue = 2
        m_Element16.Bounds = New Rectangle(132, 360, 96, 12)
        m_ElementText8.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText8.Text = "8"
        m_ElementText8.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText8.BorderVisible = True
        m_ElementText8.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText8.Bounds = New Rectangle(12, 372, 48, 26)
        m_Element17.Bounds = New Rectangle(600, 384, 96, 60)
        ' Coefficient 8 multiplies d*s^3, formed in m_Element28.
        m_Element18.SingleValue = -324.0561
        m_Element18.Bounds = New Rectangle(12, 396, 96, 12)
        ' This is the exponent 3 for m_Element22, giving s^3.
        m_Element19.SingleValue = 3
        m_Element19.Bounds = New Rectangle(132, 396, 96, 12)
        m_ElementText9.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText9.Text = "9"
        m_ElementText9.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText9.BorderVisible = True
        m_ElementText9.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText9.Bounds = New Rectangle(12, 408, 48, 26)
        m_Element20.Bounds = New Rectangle(444, 408, 96, 60)
        ' Coefficient 9 starts the d^2 row. Every d^2 term uses m_Element39.
        m_Element21.SingleValue = -3.709069
        m_Element21.Bounds = New Rectangle(12, 432, 96, 12)
        m_Element22.Bounds = New Rectangle(240, 432, 108, 60)
        m_ElementText10.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText10.Text = "10"
        m_ElementText10.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText10.BorderVisible = True
        m_ElementText10.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText10.Bounds = New Rectangle(12, 444, 48, 26)
        m_Element23.Bounds = New Rectangle(600, 444, 96, 60)
        ' Coefficient 10 multiplies d^2*s. m_Element36 first multiplies it by d^2, then
        ' m_Element34 multiplies that by s.
        m_Element24.SingleValue = 30.10268
        m_Element24.Bounds = New Rectangle(12, 468, 96, 12)
        m_Element25.Bounds = New Rectangle(444, 468, 96, 60)
        m_ElementText11.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText11.Text = "11"
        m_ElementText11.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText11.BorderVisible = True
        m_ElementText11.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText11.Bounds = New Rectangle(12, 480, 48, 26)
        ' Coefficient 11 multiplies d^2*s^2, via m_Element41 and then m_Element38.
        m_Element26.SingleValue = -63.41072
        m_Element26.Bounds = New Rectangle(12, 504, 96, 12)
        m_Element27.Bounds = New Rectangle(600, 504, 96, 60)
        m_ElementText12.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText12.Text = "12"
        m_ElementText12.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText12.BorderVisible = True
        m_ElementText12.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText12.Bounds = New Rectangle(12, 516, 48, 26)
        m_Element28.Bounds = New Rectangle(444, 528, 96, 60)
        ' Coefficient 12 multiplies d^2*s^3, via m_Element45 and then m_Element43. With d = 1 and
        ' s = 1, row 2 sums to -3.709069 + 30.10268 - 63.41072 + 34.86601 ≈ -2.1511.
        m_Element29.SingleValue = 34.86601
        m_Element29.Bounds = New Rectangle(12, 540, 96, 12)
        m_ElementText13.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText13.Text = "13"
        m_ElementText13.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText13.BorderVisible = True
        m_ElementText13.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText13.Bounds = New Rectangle(12, 552, 48, 26)
        ' Coefficient 13 starts the d^3 row. Every d^3 term uses m_Element47.
        m_Element30.SingleValue = 0.1740067
        m_Element30.Bounds = New Rectangle(12, 576, 96, 12)
        m_ElementText14.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText14.Text = "14"
        m_ElementText14.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText14.BorderVisible = True
        m_ElementText14.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText14.Bounds = New Rectangle(12, 588, 48, 26)
        m_Element31.Bounds = New Rectangle(444, 600, 96, 60)
        m_Element32.Bounds = New Rectangle(756, 600, 96, 96)
        ' Coefficient 14 multiplies d^3*s, via m_Element56 and then m_Element52.
        m_Element33.SingleValue = -1.334716
        m_Element33.Bounds = New Rectangle(12, 612, 96, 12)
        m_ElementText15.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText15.Text = "15"
        m_ElementText15.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText15.BorderVisible = True
        m_ElementText15.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText15.Bounds = New Rectangle(12, 624, 48, 26)
        m_Element34.Bounds = New Rectangle(600, 624, 96, 60)
        ' Coefficient 15 multiplies d^3*s^2, via m_Element60 and then m_Element58.
        m_Element35.SingleValue = 2.733446
        m_Element35.Bounds = New Rectangle(12, 648, 96, 12)
        m_ElementText16.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText16.Text = "16"
        m_ElementText16.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText16.BorderVisible = True
        m_ElementText16.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText16.Bounds = New Rectangle(12, 660, 48, 26)
        m_Element36.Bounds = New Rectangle(444, 660, 96, 60)
        ' Coefficient 16 multiplies d^3*s^3, via m_Element66 and then m_Element63. With d = s = 1,
        ' row 3 sums to 0.1740067 - 1.334716 + 2.733446 - 1.472098 ≈ 0.1006.
        m_Element37.SingleValue = -1.472098
        m_Element37.Bounds = New Rectangle(12, 684, 96, 12)
        m_Element38.Bounds = New Rectangle(600, 684, 96, 60)
        m_ElementText17.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText17.Text = "17"
        m_ElementText17.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText17.BorderVisible = True
        m_ElementText17.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText17.Bounds = New Rectangle(12, 696, 48, 26)
        m_Element39.Bounds = New Rectangle(252, 696, 108, 60)
        ' Coefficient 17 starts the d^4 row. Every d^4 term uses m_Element54.
        m_Element40.SingleValue = -0.003671069
        m_Element40.Bounds = New Rectangle(12, 720, 96, 12)
        m_Element41.Bounds = New Rectangle(444, 720, 96, 60)
        m_ElementText18.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText18.Text = "18"
        m_ElementText18.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText18.BorderVisible = True
        m_ElementText18.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText18.Bounds = New Rectangle(12, 732, 48, 26)
        ' This is the exponent 2 for m_Element39. Its input is Damper Position, not the root, so
        ' the result is d^2.
        m_Element42.SingleValue = 2
        m_Element42.Bounds = New Rectangle(132, 732, 96, 12)
        m_Element43.Bounds = New Rectangle(600, 744, 96, 60)
        ' Coefficient 18 multiplies d^4*s, via m_Element75 and then m_Element72.
        m_Element44.SingleValue = 0.02728185
        m_Element44.Bounds = New Rectangle(12, 756, 96, 12)
        m_ElementText19.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText19.Text = "19"
        m_ElementText19.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText19.BorderVisible = True
        m_ElementText19.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText19.Bounds = New Rectangle(12, 768, 48, 26)
        m_Element45.Bounds = New Rectangle(444, 780, 96, 60)
        ' Coefficient 19 multiplies d^4*s^2, via m_Element77 and then m_Element76.
        m_Element46.SingleValue = -0.05427514
        m_Element46.Bounds = New Rectangle(12, 792, 96, 12)
        m_ElementText20.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText20.Text = "20"
        m_ElementText20.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText20.BorderVisible = True
        m_ElementText20.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText20.Bounds = New Rectangle(12, 804, 48, 26)
        m_Element47.Bounds = New Rectangle(264, 816, 108, 60)
        ' Coefficient 20 multiplies d^4*s^3, via m_Element82 and then m_Element80.
        m_Element48.SingleValue = 0.02872472
        m_Element48.Bounds = New Rectangle(12, 828, 96, 12)
        m_ElementText21.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText21.Text = "21"
        m_ElementText21.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText21.BorderVisible = True
        m_ElementText21.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText21.Bounds = New Rectangle(12, 840, 48, 26)
        m_Element49.Bounds = New Rectangle(444, 840, 96, 60)
        ' This is the exponent 3 for m_Element47, giving d^3.
        m_Element50.SingleValue = 3
        m_Element50.Bounds = New Rectangle(144, 852, 96, 12)
        ' Coefficient 21 starts the d^5 row. Every d^5 term uses m_Element62.
        m_Element51.SingleValue = 3.529006E-05
        m_Element51.Bounds = New Rectangle(12, 864, 96, 12)
        m_Element52.Bounds = New Rectangle(600, 864, 96, 60)
        m_Element53.Bounds = New Rectangle(756, 864, 96, 96)
        m_ElementText22.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText22.Text = "22"
        m_ElementText22.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText22.BorderVisible = True
        m_ElementText22.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText22.Bounds = New Rectangle(12, 876, 48, 26)
        m_Element54.Bounds = New Rectangle(264, 876, 108, 60)
        ' Coefficient 22 multiplies d^5*s, via m_Element91 and then m_Element88.
        m_Element55.SingleValue = -0.0002558063
        m_Element55.Bounds = New Rectangle(12, 900, 96, 12)
        m_Element56.Bounds = New Rectangle(444, 900, 96, 60)
        m_ElementText23.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText23.Text = "23"
        m_ElementText23.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText23.BorderVisible = True
        m_ElementText23.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText23.Bounds = New Rectangle(12, 912, 48, 26)
        ' This is the exponent 4 for m_Element54, giving d^4.
        m_Element57.SingleValue = 4
        m_Element57.Bounds = New Rectangle(156, 912, 96, 12)
        m_Element58.Bounds = New Rectangle(600, 924, 96, 60)
        ' Coefficient 23 multiplies d^5*s^2, via m_Element93 and then m_Element92.
        m_Element59.SingleValue = 0.0004973964
        m_Element59.Bounds = New Rectangle(12, 936, 96, 12)
        m_ElementText24.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText24.Text = "24"
        m_ElementText24.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText24.BorderVisible = True
        m_ElementText24.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText24.Bounds = New Rectangle(12, 948, 48, 26)
        m_Element60.Bounds = New Rectangle(444, 960, 96, 60)
        ' Coefficient 24 multiplies d^5*s^3, via m_Element95 and then m_Element94.
        m_Element61.SingleValue = -0.0002592624
        m_Element61.Bounds = New Rectangle(12, 972, 96, 12)
        m_Element62.Bounds = New Rectangle(276, 972, 108, 60)
        m_ElementText25.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText25.Text = "25"
        m_ElementText25.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText25.BorderVisible = True
        m_ElementText25.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText25.Bounds = New Rectangle(12, 984, 48, 26)
        m_Element63.Bounds = New Rectangle(600, 984, 96, 60)
        ' Coefficient 25 starts the d^6 row. Every d^6 term uses m_Element67.
        m_Element64.SingleValue = -1.254744E-07
        m_Element64.Bounds = New Rectangle(12, 1008, 96, 12)
        ' This is the exponent 5 for m_Element62, giving d^5.
        m_Element65.SingleValue = 5
        m_Element65.Bounds = New Rectangle(156, 1008, 96, 12)
        m_ElementText26.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText26.Text = "26"
        m_ElementText26.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText26.BorderVisible = True
        m_ElementText26.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText26.Bounds = New Rectangle(12, 1020, 48, 26)
        m_Element66.Bounds = New Rectangle(444, 1020, 96, 60)
        m_Element67.Bounds = New Rectangle(276, 1032, 108, 60)
        ' Coefficient 26 multiplies d^6*s, via m_Element83 and then m_Element79.
        m_Element68.SingleValue = 8.908613E-07
        m_Element68.Bounds = New Rectangle(12, 1044, 96, 12)
        m_ElementText27.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText27.Text = "27"
        m_ElementText27.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText27.BorderVisible = True
        m_ElementText27.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText27.Bounds = New Rectangle(12, 1056, 48, 26)
        ' This is the exponent 6 for m_Element67, giving d^6.
        m_Element69.SingleValue = 6
        m_Element69.Bounds = New Rectangle(156, 1068, 96, 12)
        ' Coefficient 27 multiplies d^6*s^2, via m_Element85 and then m_Element84.
        m_Element70.SingleValue = -1.700264E-06
        m_Element70.Bounds = New Rectangle(12, 1080, 96, 12)
        m_Element71.Bounds = New Rectangle(444, 1080, 96, 60)
        m_ElementText28.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        m_ElementText28.Text = "28"
        m_ElementText28.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        m_ElementText28.BorderVisible = True
        m_ElementText28.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        m_ElementText28.Bounds = New Rectangle(12, 1092, 48, 26)
        m_Element72.Bounds = New Rectangle(600, 1104, 96, 60)
        ' Coefficient 28 multiplies d^6*s^3, via m_Element90 and then m_Element87. These
        ' high-order coefficients are tiny but not negligible for large d. For example, d = 100
        ' gives d^6 = 1e12, so coefficient 25 alone contributes -1.254744E-07 * 1e12 = -125474.4.
        m_Element73.SingleValue = 8.742946E-07
        m_Element73.Bounds = New Rectangle(12, 1116, 96, 12)
        ' Each row adder sits beside its own row's multipliers, except that m_Element81 (row 6, y
        ' 1236) sits above m_Element89 (row 5, y 1344), matching the order of the chain.
        m_Element74.Bounds = New Rectangle(780, 1128, 96, 96)
        m_Element75.Bounds = New Rectangle(444, 1140, 96, 60)
        m_Element76.Bounds = New Rectangle(600, 1164, 96, 60)
        m_Element77.Bounds = New Rectangle(444, 1200, 96, 60)
        ' The first multipliers of row 6 (m_Element78, 83, 85 and 90) sit at x 36, and their
        ' s-stage partners (m_Element79, 84 and 87) sit at x 192, left of the main multiplier
        ' columns.
        m_Element78.Bounds = New Rectangle(36, 1212, 96, 60)
        m_Element79.Bounds = New Rectangle(192, 1224, 96, 60)
        m_Element80.Bounds = New Rectangle(600, 1224, 96, 60)
        m_Element81.Bounds = New Rectangle(780, 1236, 96, 96)
        m_Element82.Bounds = New Rectangle(444, 1260, 96, 60)
        m_Element83.Bounds = New Rectangle(36, 1272, 96, 60)
        m_Element84.Bounds = New Rectangle(192, 1284, 96, 60)
        m_Element85.Bounds = New Rectangle(36, 1332, 96, 60)
        m_Element86.Bounds = New Rectangle(444, 1332, 96, 60)
        m_Element87.Bounds = New Rectangle(192, 1344, 96, 60)
        m_Element88.Bounds = New Rectangle(600, 1344, 96, 60)
        m_Element89.Bounds = New Rectangle(780, 1344, 96, 96)
        m_Element90.Bounds = New Rectangle(36, 1392, 96, 60)
        m_Element91.Bounds = New Rectangle(444, 1392, 96, 60)
        m_Element92.Bounds = New Rectangle(600, 1404, 96, 60)
        m_Element93.Bounds = New Rectangle(444, 1452, 96, 60)
        m_Element94.Bounds = New Rectangle(600, 1464, 96, 60)
        m_Element95.Bounds = New Rectangle(444, 1512, 96, 60)
        m_Element96.Bounds = New Rectangle(960, 1524, 96, 72)
        m_Element97.Bounds = New Rectangle(816, 1596, 120, 60)
        ' No SingleValue is assigned to m_Element98. Whatever value it holds serves as both the
        ' comparison threshold and the replacement output.
        m_Element98.Bounds = New Rectangle(636, 1680, 96, 12)
        ' Every block and caption is added to the diagram before the first link is created. This
        ' means each CreateLink below joins shapes that are already on the page.
        Me.Shapes.Add(m_Element1)
        Me.Shapes.Add(m_ElementText1)
        Me.Shapes.Add(m_Element2)
        Me.Shapes.Add(m_ElementText2)
        Me.Shapes.Add(m_Element3)
        Me.Shapes.Add(m_Element4)
        Me.Shapes.Add(m_ElementText3)
        Me.Shapes.Add(m_Element5)
        Me.Shapes.Add(m_Element6)
        Me.Shapes.Add(m_ElementText4)
        Me.Shapes.Add(m_Element7)
        Me.Shapes.Add(m_Element8)
        Me.Shapes.Add(m_ElementText5)
        Me.Shapes.Add(m_Element9)
        Me.Shapes.Add(m_Element10)
        Me.Shapes.Add(m_Element11)
        Me.Shapes.Add(m_ElementText6)
        Me.Shapes.Add(m_Element12)
        Me.Shapes.Add(m_Element13)
        Me.Shapes.Add(m_ElementText7)
        Me.Shapes.Add(m_Element14)
        Me.Shapes.Add(m_Element15)
        Me.Shapes.Add(m_Element16)
        Me.Shapes.Add(m_ElementText8)
        Me.Shapes.Add(m_Element17)
        Me.Shapes.Add(m_Element18)
        Me.Shapes.Add(m_Element19)
        Me.Shapes.Add(m_ElementText9)
        Me.Shapes.Add(m_Element20)
        Me.Shapes.Add(m_Element21)
        Me.Shapes.Add(m_Element22)
        Me.Shapes.Add(m_ElementText10)
        Me.Shapes.Add(m_Element23)
        Me.Shapes.Add(m_Element24)
        Me.Shapes.Add(m_Element25)
        Me.Shapes.Add(m_ElementText11)
        Me.Shapes.Add(m_Element26)
        Me.Shapes.Add(m_Element27)
        Me.Shapes.Add(m_ElementText12)
        Me.Shapes.Add(m_Element28)
        Me.Shapes.Add(m_Element29)
        Me.Shapes.Add(m_ElementText13)
        Me.Shapes.Add(m_Element30)
        Me.Shapes.Add(m_ElementText14)
        Me.Shapes.Add(m_Element31)
        Me.Shapes.Add(m_Element32)
        Me.Shapes.Add(m_Element33)
        Me.Shapes.Add(m_ElementText15)
        Me.Shapes.Add(m_Element34)
        Me.Shapes.Add(m_Element35)
        Me.Shapes.Add(m_ElementText16)
        Me.Shapes.Add(m_Element36)
        Me.Shapes.Add(m_Element37)
        Me.Shapes.Add(m_Element38)
        Me.Shapes.Add(m_ElementText17)
        Me.Shapes.Add(m_Element39)
        Me.Shapes.Add(m_Element40)
        Me.Shapes.Add(m_Element41)
        Me.Shapes.Add(m_ElementText18)
        Me.Shapes.Add(m_Element42)
        Me.Shapes.Add(m_Element43)
        Me.Shapes.Add(m_Element44)
        Me.Shapes.Add(m_ElementText19)
        Me.Shapes.Add(m_Element45)
        Me.Shapes.Add(m_Element46)
        Me.Shapes.Add(m_ElementText20)
        Me.Shapes.Add(m_Element47)
        Me.Shapes.Add(m_Element48)
        Me.Shapes.Add(m_ElementText21)
        Me.Shapes.Add(m_Element49)
        Me.Shapes.Add(m_Element50)
        Me.Shapes.Add(m_Element51)
        Me.Shapes.Add(m_Element52)
        Me.Shapes.Add(m_Element53)
        Me.Shapes.Add(m_ElementText22)
        Me.Shapes.Add(m_Element54)
        Me.Shapes.Add(m_Element55)
        Me.Shapes.Add(m_Element56)
        Me.Shapes.Add(m_ElementText23)
        Me.Shapes.Add(m_Element57)
        Me.Shapes.Add(m_Element58)
        Me.Shapes.Add(m_Element59)
        Me.Shapes.Add(m_ElementText24)
        Me.Shapes.Add(m_Element60)
        Me.Shapes.Add(m_Element61)
        Me.Shapes.Add(m_Element62)
        Me.Shapes.Add(m_ElementText25)
        Me.Shapes.Add(m_Element63)
        Me.Shapes.Add(m_Element64)
        Me.Shapes.Add(m_Element65)
        Me.Shapes.Add(m_ElementText26)
        Me.Shapes.Add(m_Element66)
        Me.Shapes.Add(m_Element67)
        Me.Shapes.Add(m_Element68)
        Me.Shapes.Add(m_ElementText27)
        Me.Shapes.Add(m_Element69)
        Me.Shapes.Add(m_Element70)
        Me.Shapes.Add(m_Element71)
        Me.Shapes.Add(m_ElementText28)
        Me.Shapes.Add(m_Element72)
        Me.Shapes.Add(m_Element73)
        Me.Shapes.Add(m_Element74)
        Me.Shapes.Add(m_Element75)
        Me.Shapes.Add(m_Element76)
        Me.Shapes.Add(m_Element77)
        Me.Shapes.Add(m_Element78)
        Me.Shapes.Add(m_Element79)
        Me.Shapes.Add(m_Element80)
        Me.Shapes.Add(m_Element81)
        Me.Shapes.Add(m_Element82)
        Me.Shapes.Add(m_Element83)
        Me.Shapes.Add(m_Element84)
        Me.Shapes.Add(m_Element85)
        Me.Shapes.Add(m_Element86)
        Me.Shapes.Add(m_Element87)
        Me.Shapes.Add(m_Element88)
        Me.Shapes.Add(m_Element89)
        Me.Shapes.Add(m_Element90)
        Me.Shapes.Add(m_Element91)
        Me.Shapes.Add(m_Element92)
        Me.Shapes.Add(m_Element93)
        Me.Shapes.Add(m_Element94)
        Me.Shapes.Add(m_Element95)
        Me.Shapes.Add(m_Element96)
        Me.Shapes.Add(m_Element97)
        ' This completes 126 additions: the 98 blocks plus the 28 captions.
        Me.Shapes.Add(m_Element98)

        'Next we'll start creating all the links
        Me.CreateLink(m_Element1.OutputPorts("Output"), m_Element3.InputPorts("Input2"))
        ' Squaring the root gives s^2. This output feeds the coefficient-3 multiplier and, through
        ' the per-row multipliers, every d^i*s^2 term.
        Me.CreateLink(m_Element1.OutputPorts("Output"), m_Element13.InputPorts("Input"))
        ' Cubing the root gives s^3, which is shared by every d^i*s^3 term.
        Me.CreateLink(m_Element1.OutputPorts("Output"), m_Element22.InputPorts("Input"))
        ' These six links give s to the s-term multiplier of each of rows 1 to 6 (m_Element20, 34,
        ' 52, 72, 88 and 79). With the link to m_Element3 above, every row has exactly one s term.
        Me.CreateLink(m_Element1.OutputPorts("Output"), m_Element20.InputPorts("Input2"))
        Me.CreateLink(m_Element1.OutputPorts("Output"), m_Element34.InputPorts("Input2"))
        Me.CreateLink(m_Element1.OutputPorts("Output"), m_Element52.InputPorts("Input2"))
        Me.CreateLink(m_Element1.OutputPorts("Output"), m_Element72.InputPorts("Input2"))
        Me.CreateLink(m_Element1.OutputPorts("Output"), m_Element88.InputPorts("Input2"))
        Me.CreateLink(m_Element1.OutputPorts("Output"), m_Element79.InputPorts("Input2"))
        ' Adder m_Element5 totals the d^0 row (coefficients 1 to 4). Its Input1 takes the bare
        ' constant, and Inputs 2 to 4 take the s, s^2 and s^3 products.
        Me.CreateLink(m_Element2.OutputPorts("Output"), m_Element5.InputPorts("Input1"))
        ' The c2*s product enters the row-0 sum.
        Me.CreateLink(m_Element3.OutputPorts("Output"), m_Element5.InputPorts("Input2"))
        ' Links are listed in order of their source block's number, so the links that build one
        ' term are spread across this list.
        Me.CreateLink(m_Element4.OutputPorts("Output"), m_Element3.InputPorts("Input1"))
        ' Each row adder hands its total to Input1 of the next adder. Inputs 2 to 5 of that next
        ' adder take the four terms of its own row. The chain runs m_Element5, 11, 32, 53, 74, 81,
        ' 89.
        Me.CreateLink(m_Element5.OutputPorts("Output"), m_Element11.InputPorts("Input1"))
        ' Coefficient 3 goes to m_Element7, whose Input2 receives s^2 from m_Element13 a few links
        ' below.
        Me.CreateLink(m_Element6.OutputPorts("Output"), m_Element7.InputPorts("Input1"))
        Me.CreateLink(m_Element7.OutputPorts("Output"), m_Element5.InputPorts("Input3"))
        ' Coefficient 4 goes to m_Element10, which receives s^3 from m_Element22.
        Me.CreateLink(m_Element8.OutputPorts("Output"), m_Element10.InputPorts("Input1"))
        ' Coefficient 5 goes to Input2 of m_Element14. Damper Position reaches its Input1 near the
        ' end of this method.
        Me.CreateLink(m_Element9.OutputPorts("Output"), m_Element14.InputPorts("Input2"))
        ' c4*s^3 completes Input4 of the row-0 adder.
        Me.CreateLink(m_Element10.OutputPorts("Output"), m_Element5.InputPorts("Input4"))
        ' m_Element11 (row d^1) passes its total into m_Element32 (row d^2).
        Me.CreateLink(m_Element11.OutputPorts("Output"), m_Element32.InputPorts("Input1"))
        ' Coefficient 6 goes to Input2 of m_Element17, whose Input1 receives d*s from m_Element20.
        Me.CreateLink(m_Element12.OutputPorts("Output"), m_Element17.InputPorts("Input2"))
        ' These seven links share s^2 with one multiplier per row: m_Element7 for row 0, then
        ' m_Element25, 38, 58, 76, 92 and 84 for rows 1 to 6 (92 belongs to row 5 and 84 to row
        ' 6).
        Me.CreateLink(m_Element13.OutputPorts("Output"), m_Element7.InputPorts("Input2"))
        Me.CreateLink(m_Element13.OutputPorts("Output"), m_Element25.InputPorts("Input2"))
        Me.CreateLink(m_Element13.OutputPorts("Output"), m_Element38.InputPorts("Input2"))
        Me.CreateLink(m_Element13.OutputPorts("Output"), m_Element58.InputPorts("Input2"))
        Me.CreateLink(m_Element13.OutputPorts("Output"), m_Element76.InputPorts("Input2"))
        Me.CreateLink(m_Element13.OutputPorts("Output"), m_Element92.InputPorts("Input2"))
        Me.CreateLink(m_Element13.OutputPorts("Output"), m_Element84.InputPorts("Input2"))
        ' c5*d enters Input2 of the row-1 adder.
        Me.CreateLink(m_Element14.OutputPorts("Output"), m_Element11.InputPorts("Input2"))
        ' Coefficient 7 goes to Input2 of m_Element23, whose Input1 receives d*s^2 from
        ' m_Element25.
        Me.CreateLink(m_Element15.OutputPorts("Output"), m_Element23.InputPorts("Input2"))
        ' The exponent links decide which power each Power block produces. Swapping the 2 and 3
        ' constants would exchange the s^2 and s^3 columns of the fit.
        Me.CreateLink(m_Element16.OutputPorts("Output"), m_Element13.InputPorts("Exponent"))
        ' c6*d*s enters Input3 of the row-1 adder.
        Me.CreateLink(m_Element17.OutputPorts("Output"), m_Element11.InputPorts("Input3"))
        ' Coefficient 8 goes to m_Element27, whose Input1 receives d*s^3 from m_Element28.
        Me.CreateLink(m_Element18.OutputPorts("Output"), m_Element27.InputPorts("Input2"))
        ' Exponent 3 makes m_Element22 produce s^3.
        Me.CreateLink(m_Element19.OutputPorts("Output"), m_Element22.InputPorts("Exponent"))
        ' d*s goes to the coefficient-6 multiplier.
        Me.CreateLink(m_Element20.OutputPorts("Output"), m_Element17.InputPorts("Input1"))
        ' Coefficient 9 goes to m_Element31, whose Input2 receives d^2 from m_Element39.
        Me.CreateLink(m_Element21.OutputPorts("Output"), m_Element31.InputPorts("Input1"))
        ' s^3 is shared the same way as s^2: m_Element10 for row 0, then m_Element28, 43, 63, 80,
        ' 94 and 87 for rows 1 to 6.
        Me.CreateLink(m_Element22.OutputPorts("Output"), m_Element10.InputPorts("Input2"))
        Me.CreateLink(m_Element22.OutputPorts("Output"), m_Element28.InputPorts("Input2"))
        Me.CreateLink(m_Element22.OutputPorts("Output"), m_Element43.InputPorts("Input2"))
        Me.CreateLink(m_Element22.OutputPorts("Output"), m_Element63.InputPorts("Input2"))
        Me.CreateLink(m_Element22.OutputPorts("Output"), m_Element80.InputPorts("Input2"))
        Me.CreateLink(m_Element22.OutputPorts("Output"), m_Element94.InputPorts("Input2"))
        Me.CreateLink(m_Element22.OutputPorts("Output"), m_Element87.InputPorts("Input2"))
        ' c7*d*s^2 enters Input4 of the row-1 adder.
        Me.CreateLink(m_Element23.OutputPorts("Output"), m_Element11.InputPorts("Input4"))
        ' From coefficient 10 onward, each coefficient goes to the multiplier that also receives
        ' d^i. That product then passes to the multiplier that holds s^j.
        Me.CreateLink(m_Element24.OutputPorts("Output"), m_Element36.InputPorts("Input1"))
        Me.CreateLink(m_Element25.OutputPorts("Output"), m_Element23.InputPorts("Input1"))
        Me.CreateLink(m_Element26.OutputPorts("Output"), m_Element41.InputPorts("Input1"))
        ' c8*d*s^3 closes the row-1 adder at Input5.
        Me.CreateLink(m_Element27.OutputPorts("Output"), m_Element11.InputPorts("Input5"))
        Me.CreateLink(m_Element28.OutputPorts("Output"), m_Element27.InputPorts("Input1"))
        Me.CreateLink(m_Element29.OutputPorts("Output"), m_Element45.InputPorts("Input1"))
        ' Coefficient 13 goes to m_Element49, which multiplies it by d^3 alone, with no s factor.
        Me.CreateLink(m_Element30.OutputPorts("Output"), m_Element49.InputPorts("Input1"))
        ' c9*d^2 enters Input2 of the row-2 adder.
        Me.CreateLink(m_Element31.OutputPorts("Output"), m_Element32.InputPorts("Input2"))
        ' m_Element32 passes its total into m_Element53 (row d^3).
        Me.CreateLink(m_Element32.OutputPorts("Output"), m_Element53.InputPorts("Input1"))
        Me.CreateLink(m_Element33.OutputPorts("Output"), m_Element56.InputPorts("Input1"))
        Me.CreateLink(m_Element34.OutputPorts("Output"), m_Element32.InputPorts("Input3"))
        Me.CreateLink(m_Element35.OutputPorts("Output"), m_Element60.InputPorts("Input1"))
        Me.CreateLink(m_Element36.OutputPorts("Output"), m_Element34.InputPorts("Input1"))
        Me.CreateLink(m_Element37.OutputPorts("Output"), m_Element66.InputPorts("Input1"))
        Me.CreateLink(m_Element38.OutputPorts("Output"), m_Element32.InputPorts("Input4"))
        ' d^2 fans out to the four row-2 multipliers: m_Element31 (no s), 36 (s), 41 (s^2) and 45
        ' (s^3).
        Me.CreateLink(m_Element39.OutputPorts("Output"), m_Element31.InputPorts("Input2"))
        Me.CreateLink(m_Element39.OutputPorts("Output"), m_Element36.InputPorts("Input2"))
        Me.CreateLink(m_Element39.OutputPorts("Output"), m_Element41.InputPorts("Input2"))
        Me.CreateLink(m_Element39.OutputPorts("Output"), m_Element45.InputPorts("Input2"))
        Me.CreateLink(m_Element40.OutputPorts("Output"), m_Element71.InputPorts("Input1"))
        Me.CreateLink(m_Element41.OutputPorts("Output"), m_Element38.InputPorts("Input1"))
        ' Exponent 2 makes m_Element39 produce d^2.
        Me.CreateLink(m_Element42.OutputPorts("Output"), m_Element39.InputPorts("Exponent"))
        ' Row 2 closes with c12*d^2*s^3 at Input5.
        Me.CreateLink(m_Element43.OutputPorts("Output"), m_Element32.InputPorts("Input5"))
        Me.CreateLink(m_Element44.OutputPorts("Output"), m_Element75.InputPorts("Input1"))
        Me.CreateLink(m_Element45.OutputPorts("Output"), m_Element43.InputPorts("Input1"))
        Me.CreateLink(m_Element46.OutputPorts("Output"), m_Element77.InputPorts("Input1"))
        ' d^3 fans out to m_Element49, 56, 60 and 66, one for each power of s from 0 to 3.
        Me.CreateLink(m_Element47.OutputPorts("Output"), m_Element49.InputPorts("Input2"))
        Me.CreateLink(m_Element47.OutputPorts("Output"), m_Element56.InputPorts("Input2"))
        Me.CreateLink(m_Element47.OutputPorts("Output"), m_Element60.InputPorts("Input2"))
        Me.CreateLink(m_Element47.OutputPorts("Output"), m_Element66.InputPorts("Input2"))
        Me.CreateLink(m_Element48.OutputPorts("Output"), m_Element82.InputPorts("Input1"))
        Me.CreateLink(m_Element49.OutputPorts("Output"), m_Element53.InputPorts("Input2"))
        ' Exponent 3 makes m_Element47 produce d^3.
        Me.CreateLink(m_Element50.OutputPorts("Output"), m_Element47.InputPorts("Exponent"))
        Me.CreateLink(m_Element51.OutputPorts("Output"), m_Element86.InputPorts("Input1"))
        Me.CreateLink(m_Element52.OutputPorts("Output"), m_Element53.InputPorts("Input3"))
        ' m_Element53 passes its total into m_Element74 (row d^4).
        Me.CreateLink(m_Element53.OutputPorts("Output"), m_Element74.InputPorts("Input1"))
        ' d^4 fans out to m_Element71, 75, 77 and 82, one for each power of s from 0 to 3.
        Me.CreateLink(m_Element54.OutputPorts("Output"), m_Element71.InputPorts("Input2"))
        Me.CreateLink(m_Element54.OutputPorts("Output"), m_Element75.InputPorts("Input2"))
        Me.CreateLink(m_Element54.OutputPorts("Output"), m_Element77.InputPorts("Input2"))
        Me.CreateLink(m_Element54.OutputPorts("Output"), m_Element82.InputPorts("Input2"))
        Me.CreateLink(m_Element55.OutputPorts("Output"), m_Element91.InputPorts("Input1"))
        Me.CreateLink(m_Element56.OutputPorts("Output"), m_Element52.InputPorts("Input1"))
        ' Exponent 4 makes m_Element54 produce d^4.
        Me.CreateLink(m_Element57.OutputPorts("Output"), m_Element54.InputPorts("Exponent"))
        Me.CreateLink(m_Element58.OutputPorts("Output"), m_Element53.InputPorts("Input4"))
        Me.CreateLink(m_Element59.OutputPorts("Output"), m_Element93.InputPorts("Input1"))
        Me.CreateLink(m_Element60.OutputPorts("Output"), m_Element58.InputPorts("Input1"))
        Me.CreateLink(m_Element61.OutputPorts("Output"), m_Element95.InputPorts("Input1"))
        ' d^5 fans out to m_Element86, 91, 93 and 95, one for each power of s from 0 to 3.
        Me.CreateLink(m_Element62.OutputPorts("Output"), m_Element86.InputPorts("Input2"))
        Me.CreateLink(m_Element62.OutputPorts("Output"), m_Element91.InputPorts("Input2"))
        Me.CreateLink(m_Element62.OutputPorts("Output"), m_Element93.InputPorts("Input2"))
        Me.CreateLink(m_Element62.OutputPorts("Output"), m_Element95.InputPorts("Input2"))
        ' c16*d^3*s^3 closes the row-3 adder.
        Me.CreateLink(m_Element63.OutputPorts("Output"), m_Element53.InputPorts("Input5"))
        Me.CreateLink(m_Element64.OutputPorts("Output"), m_Element78.InputPorts("Input1"))
        ' Exponent 5 makes m_Element62 produce d^5.
        Me.CreateLink(m_Element65.OutputPorts("Output"), m_Element62.InputPorts("Exponent"))
        Me.CreateLink(m_Element66.OutputPorts("Output"), m_Element63.InputPorts("Input1"))
        ' d^6 fans out to m_Element78, 85, 90 and 83, which handle the s^0, s^2, s^3 and s^1 terms
        ' respectively.
        Me.CreateLink(m_Element67.OutputPorts("Output"), m_Element78.InputPorts("Input2"))
        Me.CreateLink(m_Element67.OutputPorts("Output"), m_Element85.InputPorts("Input2"))
        Me.CreateLink(m_Element67.OutputPorts("Output"), m_Element90.InputPorts("Input2"))
        Me.CreateLink(m_Element67.OutputPorts("Output"), m_Element83.InputPorts("Input2"))
        Me.CreateLink(m_Element68.OutputPorts("Output"), m_Element83.InputPorts("Input1"))
        ' Exponent 6 makes m_Element67 produce d^6.
        Me.CreateLink(m_Element69.OutputPorts("Output"), m_Element67.InputPorts("Exponent"))
        Me.CreateLink(m_Element70.OutputPorts("Output"), m_Element85.InputPorts("Input1"))
        ' c17*d^4 enters Input2 of the row-4 adder.
        Me.CreateLink(m_Element71.OutputPorts("Output"), m_Element74.InputPorts("Input2"))
        Me.CreateLink(m_Element72.OutputPorts("Output"), m_Element74.InputPorts("Input3"))
        Me.CreateLink(m_Element73.OutputPorts("Output"), m_Element90.InputPorts("Input1"))
        ' m_Element74 passes its total into m_Element81, which adds the d^6 row (coefficients 25
        ' to 28). The d^5 row is added afterwards in m_Element89. The order of addition does not
        ' change the sum apart from rounding.
        Me.CreateLink(m_Element74.OutputPorts("Output"), m_Element81.InputPorts("Input1"))
        Me.CreateLink(m_Element75.OutputPorts("Output"), m_Element72.InputPorts("Input1"))
        Me.CreateLink(m_Element76.OutputPorts("Output"), m_Element74.InputPorts("Input4"))
        Me.CreateLink(m_Element77.OutputPorts("Output"), m_Element76.InputPorts("Input1"))
        ' c25*d^6 enters Input2 of m_Element81. All four of that adder's terms carry d^6, even
        ' though it comes straight after the row-4 adder.
        Me.CreateLink(m_Element78.OutputPorts("Output"), m_Element81.InputPorts("Input2"))
        Me.CreateLink(m_Element79.OutputPorts("Output"), m_Element81.InputPorts("Input3"))
        ' c20*d^4*s^3 closes the row-4 adder.
        Me.CreateLink(m_Element80.OutputPorts("Output"), m_Element74.InputPorts("Input5"))
        ' m_Element81 passes its total into m_Element89. That adder completes all 28 terms and is
        ' the full polynomial value.
        Me.CreateLink(m_Element81.OutputPorts("Output"), m_Element89.InputPorts("Input1"))
        Me.CreateLink(m_Element82.OutputPorts("Output"), m_Element80.InputPorts("Input1"))
        Me.CreateLink(m_Element83.OutputPorts("Output"), m_Element79.InputPorts("Input1"))
        Me.CreateLink(m_Element84.OutputPorts("Output"), m_Element81.InputPorts("Input4"))
        Me.CreateLink(m_Element85.OutputPorts("Output"), m_Element84.InputPorts("Input1"))
        ' c21*d^5 enters Input2 of m_Element89. From here the last adder collects the row-5 terms.
        Me.CreateLink(m_Element86.OutputPorts("Output"), m_Element89.InputPorts("Input2"))
        ' c28*d^6*s^3 closes m_Element81.
        Me.CreateLink(m_Element87.OutputPorts("Output"), m_Element81.InputPorts("Input5"))
        Me.CreateLink(m_Element88.OutputPorts("Output"), m_Element89.InputPorts("Input3"))
        ' The finished sum goes both to the comparison and to Input0 of the multiplexer. The
        ' comparison therefore always tests the same value that the multiplexer would output.
        Me.CreateLink(m_Element89.OutputPorts("Output"), m_Element97.InputPorts("Input1"))
        ' Input0 is the pass-through branch, selected when the comparison is false.
        Me.CreateLink(m_Element89.OutputPorts("Output"), m_Element96.InputPorts("Input0"))
        Me.CreateLink(m_Element90.OutputPorts("Output"), m_Element87.InputPorts("Input1"))
        Me.CreateLink(m_Element91.OutputPorts("Output"), m_Element88.InputPorts("Input1"))
        Me.CreateLink(m_Element92.OutputPorts("Output"), m_Element89.InputPorts("Input4"))
        Me.CreateLink(m_Element93.OutputPorts("Output"), m_Element92.InputPorts("Input1"))
        ' c24*d^5*s^3 closes m_Element89 and is the last term added.
        Me.CreateLink(m_Element94.OutputPorts("Output"), m_Element89.InputPorts("Input5"))
        Me.CreateLink(m_Element95.OutputPorts("Output"), m_Element94.InputPorts("Input1"))
        ' The block output always comes from the multiplexer, so a sum below m_Element98 never
        ' reaches "Airflow Calculation".
        Me.CreateLink(m_Element96.OutputPorts("Output"), Me.OutputPorts("Airflow Calculation"))
        ' The LessThan result is the select signal. It is true when the sum is below m_Element98,
        ' and in that case the multiplexer passes Input1 instead of the sum in Input0.
        Me.CreateLink(m_Element97.OutputPorts("Output"), m_Element96.InputPorts("Select"))
        ' m_Element98 drives both the threshold and the replacement value. Changing it moves the
        ' floor and the substituted output together.
        Me.CreateLink(m_Element98.OutputPorts("Output"), m_Element97.InputPorts("Input2"))
        ' Because the replacement equals the threshold, the output is the larger of the sum and
        ' the constant; when they are equal, the comparison is false and the sum passes. If the
        ' constant held 5, a sum of -17.539 would come out as 5, while a sum of 20 would come out
        ' unchanged.
        Me.CreateLink(m_Element98.OutputPorts("Output"), m_Element96.InputPorts("Input1"))

        ' Velocity Pressure reaches the polynomial only through the square root. No link uses the
        ' raw pressure.
        Me.CreateLink(Me.InputPorts("Velocity Pressure"), m_Element1.InputPorts("Input"))
        ' Damper Position feeds four direct multipliers, which form the d, d*s, d*s^2 and d*s^3
        ' terms of row 1. It also feeds the five Power blocks for d^2 through d^6.
        Me.CreateLink(Me.InputPorts("Damper Position"), m_Element14.InputPorts("Input1"))
        ' Damper Position goes to Input1 of m_Element20 to form d*s for coefficient 6.
        Me.CreateLink(Me.InputPorts("Damper Position"), m_Element20.InputPorts("Input1"))
        ' Damper Position goes to m_Element25 to form d*s^2 for coefficient 7.
        Me.CreateLink(Me.InputPorts("Damper Position"), m_Element25.InputPorts("Input1"))
        ' Damper Position goes to m_Element28 to form d*s^3 for coefficient 8.
        Me.CreateLink(Me.InputPorts("Damper Position"), m_Element28.InputPorts("Input1"))
        ' The Power blocks for d^2 to d^6 take Damper Position directly, not the root. Only the
        ' exponent constants distinguish them.
        Me.CreateLink(Me.InputPorts("Damper Position"), m_Element39.InputPorts("Input"))
        ' Damper Position drives the d^6 block. These Power links are listed as d^2, d^6, d^5,
        ' d^3, d^4, so their order here says nothing about the exponent.
        Me.CreateLink(Me.InputPorts("Damper Position"), m_Element67.InputPorts("Input"))
        ' Damper Position drives the d^5 block, whose exponent comes from m_Element65.
        Me.CreateLink(Me.InputPorts("Damper Position"), m_Element62.InputPorts("Input"))
        ' Damper Position drives the d^3 block, whose exponent comes from m_Element50.
        Me.CreateLink(Me.InputPorts("Damper Position"), m_Element47.InputPorts("Input"))
        ' Damper Position drives the d^4 block, whose exponent comes from m_Element57.
        Me.CreateLink(Me.InputPorts("Damper Position"), m_Element54.InputPorts("Input"))
    End Sub
#End Region

End Class
