' Builds a fixed block diagram that turns a velocity pressure and a damper position into one
' airflow value through a 28-term polynomial. The velocity pressure is divided by 248.84 and
' square-rooted to give a factor s, and the damper position D is raised to powers 2 through 6.
' Each term multiplies one coefficient constant by D to a power from 0 to 6 and by s to a power
' from 0 to 3. Seven chained Add blocks accumulate the terms, and a LessThan and Multiplexer pair
' then chooses between that sum and the outDeadband constant. The chosen value is divided by
' 2.11888 to drive the exported output.
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class SACV16RDPTSI
    Inherits CompositeBlock
#Region "Block Creation"

    ''' <summary>
    ''' Works in four passes: it creates the exported ports, sets each block's value and bounds,
    ''' adds the blocks to Shapes, then links ports that are looked up by name strings. Every block
    ''' is a local, so after the method returns it is reachable only through Shapes and its links.
    ''' Adding a term therefore means a new constant plus new Multiply, Shapes.Add and CreateLink
    ''' calls, and a free Add input or a larger Add to hold it.
    ''' </summary>
    Public Sub CreateBlocks()
        ' The page is sized to hold every bounds rectangle set below. The lowest bottom edge is
        ' outDeadband at 1680 + 12 = 1692, and the farthest right edge is divide1 at 972 + 96 =
        ' 1068, both inside 1100 by 1700.
        Me.PageSize = New Size(1100, 1700)

        ' Variable suffixes follow neither the computation nor the layout. For example, multiply3
        ' scales the D·s³ product built by multiply30, and tc16 shows the caption 8. Trace a
        ' block's role through its CreateLink calls, not its name.
        Dim divide As Blocks.Divide = New Blocks.Divide()
        Dim me61 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        ' Its output, s = sqrt(Velocity Pressure / 248.84), is the only velocity quantity used
        ' downstream.
        Dim squareRoot As Blocks.SquareRoot = New Blocks.SquareRoot()
        Dim tc1 As TextShape = New TextShape()
        Dim me53 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc2 As TextShape = New TextShape()
        Dim multiply1 As Blocks.Multiply = New Blocks.Multiply()
        Dim me3 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc3 As TextShape = New TextShape()
        Dim add1 As Blocks.Add = New Blocks.Add()
        Dim me4 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc4 As TextShape = New TextShape()
        Dim multiply2 As Blocks.Multiply = New Blocks.Multiply()
        Dim me5 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc5 As TextShape = New TextShape()
        Dim me54 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply15 As Blocks.Multiply = New Blocks.Multiply()
        Dim add5 As Blocks.Add = New Blocks.Add()
        Dim tc6 As TextShape = New TextShape()
        Dim me71 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        ' power6 holds s², shared by seven terms, one for each damper power from 0 to 6.
        Dim power6 As Blocks.Power = New Blocks.Power()
        Dim tc7 As TextShape = New TextShape()
        Dim multiply37 As Blocks.Multiply = New Blocks.Multiply()
        Dim me79 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim me77 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc16 As TextShape = New TextShape()
        Dim multiply41 As Blocks.Multiply = New Blocks.Multiply()
        Dim me8 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim me21 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc91 As TextShape = New TextShape()
        Dim multiply16 As Blocks.Multiply = New Blocks.Multiply()
        Dim me9 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        ' power24 holds s³, likewise shared by seven terms, one for each damper power.
        Dim power24 As Blocks.Power = New Blocks.Power()
        Dim tc18 As TextShape = New TextShape()
        Dim multiply17 As Blocks.Multiply = New Blocks.Multiply()
        Dim me55 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply4 As Blocks.Multiply = New Blocks.Multiply()
        Dim tc25 As TextShape = New TextShape()
        Dim me12 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply3 As Blocks.Multiply = New Blocks.Multiply()
        Dim tc10 As TextShape = New TextShape()
        Dim multiply30 As Blocks.Multiply = New Blocks.Multiply()
        Dim me87 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc26 As TextShape = New TextShape()
        Dim me81 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc39 As TextShape = New TextShape()
        Dim multiply49 As Blocks.Multiply = New Blocks.Multiply()
        Dim add9 As Blocks.Add = New Blocks.Add()
        Dim me84 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc41 As TextShape = New TextShape()
        Dim multiply50 As Blocks.Multiply = New Blocks.Multiply()
        Dim me88 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc42 As TextShape = New TextShape()
        Dim multiply51 As Blocks.Multiply = New Blocks.Multiply()
        Dim me76 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply35 As Blocks.Multiply = New Blocks.Multiply()
        Dim tc68 As TextShape = New TextShape()
        ' power59 raises Damper Position, not s, to give D² for the four D² terms.
        Dim power59 As Blocks.Power = New Blocks.Power()
        Dim me104 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply60 As Blocks.Multiply = New Blocks.Multiply()
        Dim tc69 As TextShape = New TextShape()
        Dim me83 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply54 As Blocks.Multiply = New Blocks.Multiply()
        Dim me15 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc70 As TextShape = New TextShape()
        Dim multiply36 As Blocks.Multiply = New Blocks.Multiply()
        Dim me115 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc81 As TextShape = New TextShape()
        ' power31 gives D³ for terms 13 to 16.
        Dim power31 As Blocks.Power = New Blocks.Power()
        Dim me90 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc98 As TextShape = New TextShape()
        Dim multiply5 As Blocks.Multiply = New Blocks.Multiply()
        Dim me108 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim me34 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply53 As Blocks.Multiply = New Blocks.Multiply()
        Dim add12 As Blocks.Add = New Blocks.Add()
        Dim tc99 As TextShape = New TextShape()
        ' power32 gives D⁴ for terms 17 to 20.
        Dim power32 As Blocks.Power = New Blocks.Power()
        Dim me96 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply42 As Blocks.Multiply = New Blocks.Multiply()
        Dim tc85 As TextShape = New TextShape()
        Dim me107 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply55 As Blocks.Multiply = New Blocks.Multiply()
        Dim me13 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc47 As TextShape = New TextShape()
        Dim multiply6 As Blocks.Multiply = New Blocks.Multiply()
        Dim me89 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        ' power34 gives D⁵ for terms 21 to 24.
        Dim power34 As Blocks.Power = New Blocks.Power()
        Dim tc48 As TextShape = New TextShape()
        Dim multiply38 As Blocks.Multiply = New Blocks.Multiply()
        Dim me29 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim me110 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc100 As TextShape = New TextShape()
        Dim multiply31 As Blocks.Multiply = New Blocks.Multiply()
        ' power33 gives D⁶ for terms 25 to 28.
        Dim power33 As Blocks.Power = New Blocks.Power()
        Dim me103 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim tc49 As TextShape = New TextShape()
        Dim me113 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim me123 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply58 As Blocks.Multiply = New Blocks.Multiply()
        Dim tc24 As TextShape = New TextShape()
        Dim multiply59 As Blocks.Multiply = New Blocks.Multiply()
        Dim me6 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim add2 As Blocks.Add = New Blocks.Add()
        Dim multiply7 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply8 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply9 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply10 As Blocks.Multiply = New Blocks.Multiply()
        Dim me7 As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()
        Dim multiply11 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply18 As Blocks.Multiply = New Blocks.Multiply()
        Dim add3 As Blocks.Add = New Blocks.Add()
        Dim multiply19 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply20 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply12 As Blocks.Multiply = New Blocks.Multiply()
        Dim divide1 As Blocks.Divide = New Blocks.Divide()
        Dim multiply25 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply21 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply22 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply23 As Blocks.Multiply = New Blocks.Multiply()
        Dim add6 As Blocks.Add = New Blocks.Add()
        Dim multiply32 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply33 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply39 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply40 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply56 As Blocks.Multiply = New Blocks.Multiply()
        Dim multiply57 As Blocks.Multiply = New Blocks.Multiply()
        ' multiplexer1 passes either the polynomial sum on Input0 or outDeadband on Input1 to the
        ' final divide. The choice is made by belowDeadband's result on Select.
        Dim multiplexer1 As Blocks.Multiplexer = New Blocks.Multiplexer()
        ' belowDeadband compares the polynomial sum on Input1 against outDeadband on Input2.
        Dim belowDeadband As Blocks.LessThan = New Blocks.LessThan()
        ' outDeadband never gets a SingleValue in this method, so it keeps the
        ' InternalConstantNumeric default. That one value is both the comparison threshold and the
        ' replacement fed to the multiplexer.
        Dim outDeadband As Blocks.InternalConstantNumeric = New Blocks.InternalConstantNumeric()


        ' The port names given here must match the InputPorts and OutputPorts lookups in the link
        ' section exactly, because those links find the ports by string.
        Me.CreateExportedInput("Velocity Pressure", PortType.Numeric, New Point(60, 12))
        ' Damper Position feeds four multipliers directly for the first-power damper terms, and
        ' the five Power blocks that form D² through D⁶. With D = 0 every damper term is zero,
        ' which leaves only add1's velocity cubic.
        Me.CreateExportedInput("Damper Position", PortType.Numeric, New Point(60, 36))
        ' divide1 is the only driver of this output, so it carries the selected value divided by
        ' 2.11888.
        Me.CreateExportedOutput("Airflow Calculation", PortType.Numeric, New Point(996, 1380))


        'divide Settings
        divide.Bounds = New Rectangle(444, 12, 96, 60)

        'me61 Settings
        me61.SingleValue = 248.84
        ' 248.84 is the divisor applied to the velocity pressure before the square root. A
        ' velocity pressure of 248.84 gives a quotient of 1 and s = 1, and 995.36 gives 4 and s =
        ' 2. Because it is a nonzero constant, divide never receives a zero divisor.
        me61.Bounds = New Rectangle(312, 60, 96, 12)

        'squareRoot Settings
        squareRoot.Bounds = New Rectangle(576, 84, 96, 48)

        'tc1 Settings
        tc1.CornerStyle = CornerStyle.Square
        ' The numbered text shapes are captions only, and none of them is linked. Each sits 24 px
        ' above the coefficient it numbers, as tc1 at y 120 does above me53 at y 144. The numbers
        ' 1 to 28 run through the terms by damper power, then by velocity power.
        tc1.Text = "1"
        tc1.Alignment = HorizontalAlignment.Center
        tc1.BorderVisible = True
        tc1.Font = New Font("Arial", 16, FontStyle.Regular)
        tc1.Bounds = New Rectangle(12, 120, 48, 26)

        'me53 Settings
        me53.SingleValue = 2.380929
        ' Term 1 is the constant term. It enters add1 Input1 directly with no multiplier, so it is
        ' the whole sum whenever every other term is zero.
        me53.Bounds = New Rectangle(12, 144, 96, 12)

        'tc2 Settings
        tc2.CornerStyle = CornerStyle.Square
        tc2.Text = "2"
        tc2.Alignment = HorizontalAlignment.Center
        tc2.BorderVisible = True
        tc2.Font = New Font("Arial", 16, FontStyle.Regular)
        tc2.Bounds = New Rectangle(12, 156, 48, 26)

        'multiply1 Settings
        multiply1.Bounds = New Rectangle(444, 168, 96, 60)

        'me3 Settings
        me3.SingleValue = -16.65776
        ' Term 2 is the coefficient of s. multiply1 forms -16.65776 × s for add1 Input2.
        me3.Bounds = New Rectangle(12, 180, 96, 12)

        'tc3 Settings
        tc3.CornerStyle = CornerStyle.Square
        tc3.Text = "3"
        tc3.Alignment = HorizontalAlignment.Center
        tc3.BorderVisible = True
        tc3.Font = New Font("Arial", 16, FontStyle.Regular)
        tc3.Bounds = New Rectangle(12, 192, 48, 26)

        'add1 Settings
        add1.Bounds = New Rectangle(648, 204, 96, 84)

        'me4 Settings
        me4.SingleValue = 32.48442
        ' Term 3 is the coefficient of s². It is multiplied by power6's output and summed on add1
        ' Input3.
        me4.Bounds = New Rectangle(12, 216, 96, 12)

        'tc4 Settings
        tc4.CornerStyle = CornerStyle.Square
        tc4.Text = "4"
        tc4.Alignment = HorizontalAlignment.Center
        tc4.BorderVisible = True
        tc4.Font = New Font("Arial", 16, FontStyle.Regular)
        tc4.Bounds = New Rectangle(12, 228, 48, 26)

        'multiply2 Settings
        multiply2.Bounds = New Rectangle(444, 228, 96, 60)

        'me5 Settings
        me5.SingleValue = -12.12455
        ' Term 4 is the coefficient of s³, which reaches add1 Input4 through multiply15 and
        ' power24. add1 uses only four inputs: the constant and three velocity-only terms. With s
        ' = 1, add1 gives 2.380929 - 16.65776 + 32.48442 - 12.12455 = 6.083039.
        me5.Bounds = New Rectangle(12, 252, 96, 12)

        'tc5 Settings
        tc5.CornerStyle = CornerStyle.Square
        tc5.Text = "5"
        tc5.Alignment = HorizontalAlignment.Center
        tc5.BorderVisible = True
        tc5.Font = New Font("Arial", 16, FontStyle.Regular)
        tc5.Bounds = New Rectangle(12, 264, 48, 26)

        'me54 Settings
        me54.SingleValue = 0.004961982
        ' Term 5 is the coefficient of D alone. multiply37 multiplies it by Damper Position and
        ' feeds add5 Input2. The four D¹ terms put the coefficient on Input2 and the damper
        ' product on Input1, the reverse of the other stages. Multiplication commutes, so the swap
        ' does not change the result.
        me54.Bounds = New Rectangle(12, 288, 96, 12)

        'multiply15 Settings
        multiply15.Bounds = New Rectangle(444, 288, 96, 60)

        'add5 Settings
        add5.Bounds = New Rectangle(780, 288, 96, 96)

        'tc6 Settings
        tc6.CornerStyle = CornerStyle.Square
        tc6.Text = "6"
        tc6.Alignment = HorizontalAlignment.Center
        tc6.BorderVisible = True
        tc6.Font = New Font("Arial", 16, FontStyle.Regular)
        tc6.Bounds = New Rectangle(12, 300, 48, 26)

        'me71 Settings
        me71.SingleValue = 4.93837
        ' Term 6 is the coefficient of D·s. multiply16 forms D × s and multiply41 then scales it.
        ' The D¹ terms build the variable product before applying the coefficient, while higher
        ' damper powers apply the coefficient to D^i first.
        me71.Bounds = New Rectangle(12, 324, 96, 12)

        'power6 Settings
        power6.Bounds = New Rectangle(252, 324, 108, 60)

        'tc7 Settings
        tc7.CornerStyle = CornerStyle.Square
        tc7.Text = "7"
        tc7.Alignment = HorizontalAlignment.Center
        tc7.BorderVisible = True
        tc7.Font = New Font("Arial", 16, FontStyle.Regular)
        tc7.Bounds = New Rectangle(12, 336, 48, 26)

        'multiply37 Settings
        multiply37.Bounds = New Rectangle(444, 348, 96, 60)

        'me79 Settings
        me79.SingleValue = 5.899531
        ' Term 7 is the coefficient of D·s². multiply4 forms D × s² and multiply17 scales it into
        ' add5 Input4.
        me79.Bounds = New Rectangle(12, 360, 96, 12)

        'me77 Settings
        me77.SingleValue = 2
        ' Exponent 2 for power6. Its s² output is shared by seven terms, so changing this value
        ' alters all of them at once.
        me77.Bounds = New Rectangle(132, 360, 96, 12)

        'tc16 Settings
        tc16.CornerStyle = CornerStyle.Square
        ' The caption text carries the term number, not the variable suffix: tc16 shows 8, beside
        ' me8 just below it.
        tc16.Text = "8"
        tc16.Alignment = HorizontalAlignment.Center
        tc16.BorderVisible = True
        tc16.Font = New Font("Arial", 16, FontStyle.Regular)
        tc16.Bounds = New Rectangle(12, 372, 48, 26)

        'multiply41 Settings
        multiply41.Bounds = New Rectangle(600, 384, 96, 60)

        'me8 Settings
        me8.SingleValue = -5.741876
        ' Term 8 is the coefficient of D·s³. multiply30 forms D × s³ and multiply3 scales it into
        ' add5 Input5.
        me8.Bounds = New Rectangle(12, 396, 96, 12)

        'me21 Settings
        me21.SingleValue = 3
        ' Exponent 3 for power24, whose s³ output feeds seven terms.
        me21.Bounds = New Rectangle(132, 396, 96, 12)

        'tc91 Settings
        tc91.CornerStyle = CornerStyle.Square
        tc91.Text = "9"
        tc91.Alignment = HorizontalAlignment.Center
        tc91.BorderVisible = True
        tc91.Font = New Font("Arial", 16, FontStyle.Regular)
        tc91.Bounds = New Rectangle(12, 408, 48, 26)

        'multiply16 Settings
        multiply16.Bounds = New Rectangle(444, 408, 96, 60)

        'me9 Settings
        me9.SingleValue = -0.07017589
        ' Term 9 is the coefficient of D². multiply49 pairs it with power59 and feeds add9 Input2.
        ' Each stage from D² upward has the same shape. Coefficient × D^i goes straight into the
        ' stage's Add, and three more such products are multiplied by s, s² and s³ before joining
        ' it.
        me9.Bounds = New Rectangle(12, 432, 96, 12)

        'power24 Settings
        power24.Bounds = New Rectangle(240, 432, 108, 60)

        'tc18 Settings
        tc18.CornerStyle = CornerStyle.Square
        tc18.Text = "10"
        tc18.Alignment = HorizontalAlignment.Center
        tc18.BorderVisible = True
        tc18.Font = New Font("Arial", 16, FontStyle.Regular)
        tc18.Bounds = New Rectangle(12, 444, 48, 26)

        'multiply17 Settings
        multiply17.Bounds = New Rectangle(600, 444, 96, 60)

        'me55 Settings
        me55.SingleValue = 0.2670155
        ' Term 10 is the D²·s coefficient. multiply51 multiplies it by D², then multiply50
        ' multiplies by s.
        me55.Bounds = New Rectangle(12, 468, 96, 12)

        'multiply4 Settings
        multiply4.Bounds = New Rectangle(444, 468, 96, 60)

        'tc25 Settings
        tc25.CornerStyle = CornerStyle.Square
        tc25.Text = "11"
        tc25.Alignment = HorizontalAlignment.Center
        tc25.BorderVisible = True
        tc25.Font = New Font("Arial", 16, FontStyle.Regular)
        tc25.Bounds = New Rectangle(12, 480, 48, 26)

        'me12 Settings
        me12.SingleValue = -1.909047
        ' Term 11 is the D²·s² coefficient, passed through multiply60 and then multiply35 with
        ' power6's s².
        me12.Bounds = New Rectangle(12, 504, 96, 12)

        'multiply3 Settings
        multiply3.Bounds = New Rectangle(600, 504, 96, 60)

        'tc10 Settings
        tc10.CornerStyle = CornerStyle.Square
        tc10.Text = "12"
        tc10.Alignment = HorizontalAlignment.Center
        tc10.BorderVisible = True
        tc10.Font = New Font("Arial", 16, FontStyle.Regular)
        tc10.Bounds = New Rectangle(12, 516, 48, 26)

        'multiply30 Settings
        multiply30.Bounds = New Rectangle(444, 528, 96, 60)

        'me87 Settings
        me87.SingleValue = 1.29145
        ' Term 12 is the D²·s³ coefficient. It goes through multiply36 and then multiply54 with
        ' s³, filling add9 Input5.
        me87.Bounds = New Rectangle(12, 540, 96, 12)

        'tc26 Settings
        tc26.CornerStyle = CornerStyle.Square
        tc26.Text = "13"
        tc26.Alignment = HorizontalAlignment.Center
        tc26.BorderVisible = True
        tc26.Font = New Font("Arial", 16, FontStyle.Regular)
        tc26.Bounds = New Rectangle(12, 552, 48, 26)

        'me81 Settings
        me81.SingleValue = 0.005649658
        ' Term 13 is the D³ coefficient, taken through multiply5 with power31 into add12 Input2.
        me81.Bounds = New Rectangle(12, 576, 96, 12)

        'tc39 Settings
        tc39.CornerStyle = CornerStyle.Square
        tc39.Text = "14"
        tc39.Alignment = HorizontalAlignment.Center
        tc39.BorderVisible = True
        tc39.Font = New Font("Arial", 16, FontStyle.Regular)
        tc39.Bounds = New Rectangle(12, 588, 48, 26)

        'multiply49 Settings
        multiply49.Bounds = New Rectangle(444, 600, 96, 60)

        'add9 Settings
        add9.Bounds = New Rectangle(756, 600, 96, 96)

        'me84 Settings
        me84.SingleValue = -0.02626923
        ' Term 14 is the D³·s coefficient, passed through multiply42 and then multiply53.
        me84.Bounds = New Rectangle(12, 612, 96, 12)

        'tc41 Settings
        tc41.CornerStyle = CornerStyle.Square
        tc41.Text = "15"
        tc41.Alignment = HorizontalAlignment.Center
        tc41.BorderVisible = True
        tc41.Font = New Font("Arial", 16, FontStyle.Regular)
        tc41.Bounds = New Rectangle(12, 624, 48, 26)

        'multiply50 Settings
        multiply50.Bounds = New Rectangle(600, 624, 96, 60)

        'me88 Settings
        me88.SingleValue = 0.1288241
        ' Term 15 is the D³·s² coefficient, passed through multiply6 and then multiply55.
        me88.Bounds = New Rectangle(12, 648, 96, 12)

        'tc42 Settings
        tc42.CornerStyle = CornerStyle.Square
        tc42.Text = "16"
        tc42.Alignment = HorizontalAlignment.Center
        tc42.BorderVisible = True
        tc42.Font = New Font("Arial", 16, FontStyle.Regular)
        tc42.Bounds = New Rectangle(12, 660, 48, 26)

        'multiply51 Settings
        multiply51.Bounds = New Rectangle(444, 660, 96, 60)

        'me76 Settings
        me76.SingleValue = -0.078756
        ' Term 16 is the D³·s³ coefficient, passed through multiply31 and then multiply38 into
        ' add12 Input5.
        me76.Bounds = New Rectangle(12, 684, 96, 12)

        'multiply35 Settings
        multiply35.Bounds = New Rectangle(600, 684, 96, 60)

        'tc68 Settings
        tc68.CornerStyle = CornerStyle.Square
        tc68.Text = "17"
        tc68.Alignment = HorizontalAlignment.Center
        tc68.BorderVisible = True
        tc68.Font = New Font("Arial", 16, FontStyle.Regular)
        tc68.Bounds = New Rectangle(12, 696, 48, 26)

        'power59 Settings
        power59.Bounds = New Rectangle(252, 696, 108, 60)

        'me104 Settings
        me104.SingleValue = -0.000159971
        ' Term 17 is the D⁴ coefficient, taken through multiply58 with power32 into add2 Input2.
        me104.Bounds = New Rectangle(12, 720, 96, 12)

        'multiply60 Settings
        multiply60.Bounds = New Rectangle(444, 720, 96, 60)

        'tc69 Settings
        tc69.CornerStyle = CornerStyle.Square
        tc69.Text = "18"
        tc69.Alignment = HorizontalAlignment.Center
        tc69.BorderVisible = True
        tc69.Font = New Font("Arial", 16, FontStyle.Regular)
        tc69.Bounds = New Rectangle(12, 732, 48, 26)

        'me83 Settings
        me83.SingleValue = 2
        ' Exponent 2 for power59. It squares Damper Position, not s, for the four D² terms.
        me83.Bounds = New Rectangle(132, 732, 96, 12)

        'multiply54 Settings
        multiply54.Bounds = New Rectangle(600, 744, 96, 60)

        'me15 Settings
        me15.SingleValue = 0.001056268
        ' Term 18 is the D⁴·s coefficient, passed through multiply7 and then multiply59.
        me15.Bounds = New Rectangle(12, 756, 96, 12)

        'tc70 Settings
        tc70.CornerStyle = CornerStyle.Square
        tc70.Text = "19"
        tc70.Alignment = HorizontalAlignment.Center
        tc70.BorderVisible = True
        tc70.Font = New Font("Arial", 16, FontStyle.Regular)
        tc70.Bounds = New Rectangle(12, 768, 48, 26)

        'multiply36 Settings
        multiply36.Bounds = New Rectangle(444, 780, 96, 60)

        'me115 Settings
        me115.SingleValue = -0.003447913
        ' Term 19 is the D⁴·s² coefficient, passed through multiply9 and then multiply8.
        me115.Bounds = New Rectangle(12, 792, 96, 12)

        'tc81 Settings
        tc81.CornerStyle = CornerStyle.Square
        tc81.Text = "20"
        tc81.Alignment = HorizontalAlignment.Center
        tc81.BorderVisible = True
        tc81.Font = New Font("Arial", 16, FontStyle.Regular)
        tc81.Bounds = New Rectangle(12, 804, 48, 26)

        'power31 Settings
        power31.Bounds = New Rectangle(264, 816, 108, 60)

        'me90 Settings
        me90.SingleValue = 0.00200346
        ' Term 20 is the D⁴·s³ coefficient, passed through multiply19 and then multiply18 into
        ' add2 Input5.
        me90.Bounds = New Rectangle(12, 828, 96, 12)

        'tc98 Settings
        tc98.CornerStyle = CornerStyle.Square
        tc98.Text = "21"
        tc98.Alignment = HorizontalAlignment.Center
        tc98.BorderVisible = True
        tc98.Font = New Font("Arial", 16, FontStyle.Regular)
        tc98.Bounds = New Rectangle(12, 840, 48, 26)

        'multiply5 Settings
        multiply5.Bounds = New Rectangle(444, 840, 96, 60)

        'me108 Settings
        me108.SingleValue = 3
        ' Exponent 3 for power31, the D³ source of terms 13 to 16.
        me108.Bounds = New Rectangle(144, 852, 96, 12)

        'me34 Settings
        me34.SingleValue = 1.880683E-06
        ' Term 21 is the D⁵ coefficient, taken through multiply21 with power34 into add6 Input2.
        ' The D⁵ terms are summed in the last stage, add6, after the D⁶ stage add3. The order
        ' affects only floating-point rounding, not the formula.
        me34.Bounds = New Rectangle(12, 864, 96, 12)

        'multiply53 Settings
        multiply53.Bounds = New Rectangle(600, 864, 96, 60)

        'add12 Settings
        add12.Bounds = New Rectangle(756, 864, 96, 96)

        'tc99 Settings
        tc99.CornerStyle = CornerStyle.Square
        tc99.Text = "22"
        tc99.Alignment = HorizontalAlignment.Center
        tc99.BorderVisible = True
        tc99.Font = New Font("Arial", 16, FontStyle.Regular)
        tc99.Bounds = New Rectangle(12, 876, 48, 26)

        'power32 Settings
        power32.Bounds = New Rectangle(264, 876, 108, 60)

        'me96 Settings
        me96.SingleValue = -1.413711E-05
        ' Term 22 is the D⁵·s coefficient, passed through multiply33 and then multiply23.
        me96.Bounds = New Rectangle(12, 900, 96, 12)

        'multiply42 Settings
        multiply42.Bounds = New Rectangle(444, 900, 96, 60)

        'tc85 Settings
        tc85.CornerStyle = CornerStyle.Square
        tc85.Text = "23"
        tc85.Alignment = HorizontalAlignment.Center
        tc85.BorderVisible = True
        tc85.Font = New Font("Arial", 16, FontStyle.Regular)
        tc85.Bounds = New Rectangle(12, 912, 48, 26)

        'me107 Settings
        me107.SingleValue = 4
        ' Exponent 4 for power32, the D⁴ source of terms 17 to 20.
        me107.Bounds = New Rectangle(156, 912, 96, 12)

        'multiply55 Settings
        multiply55.Bounds = New Rectangle(600, 924, 96, 60)

        'me13 Settings
        me13.SingleValue = 3.940074E-05
        ' Term 23 is the D⁵·s² coefficient, passed through multiply40 and then multiply39.
        me13.Bounds = New Rectangle(12, 936, 96, 12)

        'tc47 Settings
        tc47.CornerStyle = CornerStyle.Square
        tc47.Text = "24"
        tc47.Alignment = HorizontalAlignment.Center
        tc47.BorderVisible = True
        tc47.Font = New Font("Arial", 16, FontStyle.Regular)
        tc47.Bounds = New Rectangle(12, 948, 48, 26)

        'multiply6 Settings
        multiply6.Bounds = New Rectangle(444, 960, 96, 60)

        'me89 Settings
        me89.SingleValue = -2.229167E-05
        ' Term 24 is the D⁵·s³ coefficient, passed through multiply57 and then multiply56 into
        ' add6 Input5.
        me89.Bounds = New Rectangle(12, 972, 96, 12)

        'power34 Settings
        power34.Bounds = New Rectangle(276, 972, 108, 60)

        'tc48 Settings
        tc48.CornerStyle = CornerStyle.Square
        tc48.Text = "25"
        tc48.Alignment = HorizontalAlignment.Center
        tc48.BorderVisible = True
        tc48.Font = New Font("Arial", 16, FontStyle.Regular)
        tc48.Bounds = New Rectangle(12, 984, 48, 26)

        'multiply38 Settings
        multiply38.Bounds = New Rectangle(600, 984, 96, 60)

        'me29 Settings
        me29.SingleValue = -7.761317E-09
        ' Term 25 is the D⁶ coefficient, taken through multiply10 with power33 into add3 Input2.
        ' At D = 10, D⁶ = 1,000,000, so this term alone contributes -0.007761317.
        me29.Bounds = New Rectangle(12, 1008, 96, 12)

        'me110 Settings
        me110.SingleValue = 5
        ' Exponent 5 for power34, the D⁵ source of terms 21 to 24.
        me110.Bounds = New Rectangle(156, 1008, 96, 12)

        'tc100 Settings
        tc100.CornerStyle = CornerStyle.Square
        tc100.Text = "26"
        tc100.Alignment = HorizontalAlignment.Center
        tc100.BorderVisible = True
        tc100.Font = New Font("Arial", 16, FontStyle.Regular)
        tc100.Bounds = New Rectangle(12, 1020, 48, 26)

        'multiply31 Settings
        multiply31.Bounds = New Rectangle(444, 1020, 96, 60)

        'power33 Settings
        power33.Bounds = New Rectangle(276, 1032, 108, 60)

        'me103 Settings
        me103.SingleValue = 6.161329E-08
        ' Term 26 is the D⁶·s coefficient, passed through multiply20 and then multiply11.
        me103.Bounds = New Rectangle(12, 1044, 96, 12)

        'tc49 Settings
        tc49.CornerStyle = CornerStyle.Square
        tc49.Text = "27"
        tc49.Alignment = HorizontalAlignment.Center
        tc49.BorderVisible = True
        tc49.Font = New Font("Arial", 16, FontStyle.Regular)
        tc49.Bounds = New Rectangle(12, 1056, 48, 26)

        'me113 Settings
        me113.SingleValue = 6
        ' Exponent 6 for power33, the D⁶ source of terms 25 to 28.
        me113.Bounds = New Rectangle(156, 1068, 96, 12)

        'me123 Settings
        me123.SingleValue = -1.601369E-07
        ' Term 27 is the D⁶·s² coefficient, passed through multiply25 and then multiply12.
        me123.Bounds = New Rectangle(12, 1080, 96, 12)

        'multiply58 Settings
        multiply58.Bounds = New Rectangle(444, 1080, 96, 60)

        'tc24 Settings
        tc24.CornerStyle = CornerStyle.Square
        tc24.Text = "28"
        tc24.Alignment = HorizontalAlignment.Center
        tc24.BorderVisible = True
        tc24.Font = New Font("Arial", 16, FontStyle.Regular)
        tc24.Bounds = New Rectangle(12, 1092, 48, 26)

        'multiply59 Settings
        multiply59.Bounds = New Rectangle(600, 1104, 96, 60)

        'me6 Settings
        me6.SingleValue = 8.925582E-08
        ' Term 28 is the D⁶·s³ coefficient, passed through multiply32 and then multiply22 into
        ' add3 Input5.
        me6.Bounds = New Rectangle(12, 1116, 96, 12)

        'add2 Settings
        add2.Bounds = New Rectangle(780, 1128, 96, 96)

        'multiply7 Settings
        multiply7.Bounds = New Rectangle(444, 1140, 96, 60)

        'multiply8 Settings
        multiply8.Bounds = New Rectangle(600, 1164, 96, 60)

        'multiply9 Settings
        multiply9.Bounds = New Rectangle(444, 1200, 96, 60)

        'multiply10 Settings
        multiply10.Bounds = New Rectangle(36, 1212, 96, 60)

        'me7 Settings
        me7.SingleValue = 2.11888
        ' 2.11888 is the final divisor that divide1 applies to whatever the multiplexer passes. If
        ' the multiplexer passes the sum, the s = 1, D = 0 case gives 6.083039 / 2.11888 ≈ 2.8709.
        me7.Bounds = New Rectangle(948, 1212, 96, 12)

        'multiply11 Settings
        multiply11.Bounds = New Rectangle(192, 1224, 96, 60)

        'multiply18 Settings
        multiply18.Bounds = New Rectangle(600, 1224, 96, 60)

        'add3 Settings
        add3.Bounds = New Rectangle(780, 1236, 96, 96)

        'multiply19 Settings
        multiply19.Bounds = New Rectangle(444, 1260, 96, 60)

        'multiply20 Settings
        multiply20.Bounds = New Rectangle(36, 1272, 96, 60)

        'multiply12 Settings
        multiply12.Bounds = New Rectangle(192, 1284, 96, 60)

        'divide1 Settings
        divide1.Bounds = New Rectangle(972, 1284, 96, 60)

        'multiply25 Settings
        multiply25.Bounds = New Rectangle(36, 1332, 96, 60)

        'multiply21 Settings
        multiply21.Bounds = New Rectangle(444, 1332, 96, 60)

        'multiply22 Settings
        multiply22.Bounds = New Rectangle(192, 1344, 96, 60)

        'multiply23 Settings
        multiply23.Bounds = New Rectangle(600, 1344, 96, 60)

        'add6 Settings
        add6.Bounds = New Rectangle(780, 1344, 96, 96)

        'multiply32 Settings
        multiply32.Bounds = New Rectangle(36, 1392, 96, 60)

        'multiply33 Settings
        multiply33.Bounds = New Rectangle(444, 1392, 96, 60)

        'multiply39 Settings
        multiply39.Bounds = New Rectangle(600, 1404, 96, 60)

        'multiply40 Settings
        multiply40.Bounds = New Rectangle(444, 1452, 96, 60)

        'multiply56 Settings
        multiply56.Bounds = New Rectangle(600, 1464, 96, 60)

        'multiply57 Settings
        multiply57.Bounds = New Rectangle(444, 1512, 96, 60)

        'multiplexer1 Settings
        multiplexer1.Bounds = New Rectangle(960, 1524, 96, 72)

        'belowDeadband Settings
        belowDeadband.Bounds = New Rectangle(816, 1596, 120, 60)

        'outDeadband Settings
        outDeadband.Bounds = New Rectangle(636, 1680, 96, 12)

        ' Shapes are added once each, in the order they were declared. The links below connect
        ' only ports of blocks already in this collection.
        Shapes.Add(divide)
        Shapes.Add(me61)
        Shapes.Add(squareRoot)
        Shapes.Add(tc1)
        Shapes.Add(me53)
        Shapes.Add(tc2)
        Shapes.Add(multiply1)
        Shapes.Add(me3)
        Shapes.Add(tc3)
        Shapes.Add(add1)
        Shapes.Add(me4)
        Shapes.Add(tc4)
        Shapes.Add(multiply2)
        Shapes.Add(me5)
        Shapes.Add(tc5)
        Shapes.Add(me54)
        Shapes.Add(multiply15)
        Shapes.Add(add5)
        Shapes.Add(tc6)
        Shapes.Add(me71)
        Shapes.Add(power6)
        Shapes.Add(tc7)
        Shapes.Add(multiply37)
        Shapes.Add(me79)
        Shapes.Add(me77)
        Shapes.Add(tc16)
        Shapes.Add(multiply41)
        Shapes.Add(me8)
        Shapes.Add(me21)
        Shapes.Add(tc91)
        Shapes.Add(multiply16)
        Shapes.Add(me9)
        Shapes.Add(power24)
        Shapes.Add(tc18)
        Shapes.Add(multiply17)
        Shapes.Add(me55)
        Shapes.Add(multiply4)
        Shapes.Add(tc25)
        Shapes.Add(me12)
        Shapes.Add(multiply3)
        Shapes.Add(tc10)
        Shapes.Add(multiply30)
        Shapes.Add(me87)
        Shapes.Add(tc26)
        Shapes.Add(me81)
        Shapes.Add(tc39)
        Shapes.Add(multiply49)
        Shapes.Add(add9)
        Shapes.Add(me84)
        Shapes.Add(tc41)
        Shapes.Add(multiply50)
        Shapes.Add(me88)
        Shapes.Add(tc42)
        Shapes.Add(multiply51)
        Shapes.Add(me76)
        Shapes.Add(multiply35)
        Shapes.Add(tc68)
        Shapes.Add(power59)
        Shapes.Add(me104)
        Shapes.Add(multiply60)
        Shapes.Add(tc69)
        Shapes.Add(me83)
        Shapes.Add(multiply54)
        Shapes.Add(me15)
        Shapes.Add(tc70)
        Shapes.Add(multiply36)
        Shapes.Add(me115)
        Shapes.Add(tc81)
        Shapes.Add(power31)
        Shapes.Add(me90)
        Shapes.Add(tc98)
        Shapes.Add(multiply5)
        Shapes.Add(me108)
        Shapes.Add(me34)
        Shapes.Add(multiply53)
        Shapes.Add(add12)
        Shapes.Add(tc99)
        Shapes.Add(power32)
        Shapes.Add(me96)
        Shapes.Add(multiply42)
        Shapes.Add(tc85)
        Shapes.Add(me107)
        Shapes.Add(multiply55)
        Shapes.Add(me13)
        Shapes.Add(tc47)
        Shapes.Add(multiply6)
        Shapes.Add(me89)
        Shapes.Add(power34)
        Shapes.Add(tc48)
        Shapes.Add(multiply38)
        Shapes.Add(me29)
        Shapes.Add(me110)
        Shapes.Add(tc100)
        Shapes.Add(multiply31)
        Shapes.Add(power33)
        Shapes.Add(me103)
        Shapes.Add(tc49)
        Shapes.Add(me113)
        Shapes.Add(me123)
        Shapes.Add(multiply58)
        Shapes.Add(tc24)
        Shapes.Add(multiply59)
        Shapes.Add(me6)
        Shapes.Add(add2)
        Shapes.Add(multiply7)
        Shapes.Add(multiply8)
        Shapes.Add(multiply9)
        Shapes.Add(multiply10)
        Shapes.Add(me7)
        Shapes.Add(multiply11)
        Shapes.Add(multiply18)
        Shapes.Add(add3)
        Shapes.Add(multiply19)
        Shapes.Add(multiply20)
        Shapes.Add(multiply12)
        Shapes.Add(divide1)
        Shapes.Add(multiply25)
        Shapes.Add(multiply21)
        Shapes.Add(multiply22)
        Shapes.Add(multiply23)
        Shapes.Add(add6)
        Shapes.Add(multiply32)
        Shapes.Add(multiply33)
        Shapes.Add(multiply39)
        Shapes.Add(multiply40)
        Shapes.Add(multiply56)
        Shapes.Add(multiply57)
        Shapes.Add(multiplexer1)
        Shapes.Add(belowDeadband)
        Shapes.Add(outDeadband)
        'end settings
        Block.CreateLink(divide.OutputPorts("Output"), squareRoot.InputPorts("Input"))
        ' me61 on Input2 makes 248.84 the divisor. The numerator arrives on Input1 from the ported
        ' link at the end of the method.
        Block.CreateLink(me61.OutputPorts("Output"), divide.InputPorts("Input2"))
        ' s fans out to nine blocks. These are multiply1 for the pure s term, power6 and power24
        ' for s² and s³, and six multipliers that apply s to a coefficient-times-damper product.
        Block.CreateLink(squareRoot.OutputPorts("Output"), multiply1.InputPorts("Input2"))
        Block.CreateLink(squareRoot.OutputPorts("Output"), power6.InputPorts("Input"))
        Block.CreateLink(squareRoot.OutputPorts("Output"), power24.InputPorts("Input"))
        Block.CreateLink(squareRoot.OutputPorts("Output"), multiply16.InputPorts("Input2"))
        Block.CreateLink(squareRoot.OutputPorts("Output"), multiply50.InputPorts("Input2"))
        Block.CreateLink(squareRoot.OutputPorts("Output"), multiply53.InputPorts("Input2"))
        Block.CreateLink(squareRoot.OutputPorts("Output"), multiply59.InputPorts("Input2"))
        Block.CreateLink(squareRoot.OutputPorts("Output"), multiply23.InputPorts("Input2"))
        Block.CreateLink(squareRoot.OutputPorts("Output"), multiply11.InputPorts("Input2"))
        ' add1 opens the running sum with the constant term and the three velocity-only terms.
        Block.CreateLink(me53.OutputPorts("Output"), add1.InputPorts("Input1"))
        Block.CreateLink(multiply1.OutputPorts("Output"), add1.InputPorts("Input2"))
        Block.CreateLink(me3.OutputPorts("Output"), multiply1.InputPorts("Input1"))
        ' Each stage's total enters the next Add on Input1, in the chain add1 → add5 (D¹) → add9
        ' (D²) → add12 (D³) → add2 (D⁴) → add3 (D⁶) → add6 (D⁵). Input1 of each later stage
        ' carries the chain, and Input2 to Input5 carry that stage's four terms.
        Block.CreateLink(add1.OutputPorts("Output"), add5.InputPorts("Input1"))
        Block.CreateLink(me4.OutputPorts("Output"), multiply2.InputPorts("Input1"))
        Block.CreateLink(multiply2.OutputPorts("Output"), add1.InputPorts("Input3"))
        Block.CreateLink(me5.OutputPorts("Output"), multiply15.InputPorts("Input1"))
        Block.CreateLink(me54.OutputPorts("Output"), multiply37.InputPorts("Input2"))
        Block.CreateLink(multiply15.OutputPorts("Output"), add1.InputPorts("Input4"))
        Block.CreateLink(add5.OutputPorts("Output"), add9.InputPorts("Input1"))
        Block.CreateLink(me71.OutputPorts("Output"), multiply41.InputPorts("Input2"))
        Block.CreateLink(power6.OutputPorts("Output"), multiply2.InputPorts("Input2"))
        Block.CreateLink(power6.OutputPorts("Output"), multiply4.InputPorts("Input2"))
        Block.CreateLink(power6.OutputPorts("Output"), multiply35.InputPorts("Input2"))
        Block.CreateLink(power6.OutputPorts("Output"), multiply55.InputPorts("Input2"))
        Block.CreateLink(power6.OutputPorts("Output"), multiply8.InputPorts("Input2"))
        Block.CreateLink(power6.OutputPorts("Output"), multiply39.InputPorts("Input2"))
        Block.CreateLink(power6.OutputPorts("Output"), multiply12.InputPorts("Input2"))
        Block.CreateLink(multiply37.OutputPorts("Output"), add5.InputPorts("Input2"))
        Block.CreateLink(me79.OutputPorts("Output"), multiply17.InputPorts("Input2"))
        ' Each Power block takes its base on Input and a constant on Exponent. This link sets the
        ' 2 that makes power6 produce s².
        Block.CreateLink(me77.OutputPorts("Output"), power6.InputPorts("Exponent"))
        Block.CreateLink(multiply41.OutputPorts("Output"), add5.InputPorts("Input3"))
        Block.CreateLink(me8.OutputPorts("Output"), multiply3.InputPorts("Input2"))
        Block.CreateLink(me21.OutputPorts("Output"), power24.InputPorts("Exponent"))
        Block.CreateLink(multiply16.OutputPorts("Output"), multiply41.InputPorts("Input1"))
        Block.CreateLink(me9.OutputPorts("Output"), multiply49.InputPorts("Input1"))
        Block.CreateLink(power24.OutputPorts("Output"), multiply15.InputPorts("Input2"))
        Block.CreateLink(power24.OutputPorts("Output"), multiply30.InputPorts("Input2"))
        Block.CreateLink(power24.OutputPorts("Output"), multiply54.InputPorts("Input2"))
        Block.CreateLink(power24.OutputPorts("Output"), multiply38.InputPorts("Input2"))
        Block.CreateLink(power24.OutputPorts("Output"), multiply18.InputPorts("Input2"))
        Block.CreateLink(power24.OutputPorts("Output"), multiply56.InputPorts("Input2"))
        Block.CreateLink(power24.OutputPorts("Output"), multiply22.InputPorts("Input2"))
        Block.CreateLink(multiply17.OutputPorts("Output"), add5.InputPorts("Input4"))
        Block.CreateLink(me55.OutputPorts("Output"), multiply51.InputPorts("Input1"))
        Block.CreateLink(multiply4.OutputPorts("Output"), multiply17.InputPorts("Input1"))
        Block.CreateLink(me12.OutputPorts("Output"), multiply60.InputPorts("Input1"))
        Block.CreateLink(multiply3.OutputPorts("Output"), add5.InputPorts("Input5"))
        Block.CreateLink(multiply30.OutputPorts("Output"), multiply3.InputPorts("Input1"))
        Block.CreateLink(me87.OutputPorts("Output"), multiply36.InputPorts("Input1"))
        Block.CreateLink(me81.OutputPorts("Output"), multiply5.InputPorts("Input1"))
        Block.CreateLink(multiply49.OutputPorts("Output"), add9.InputPorts("Input2"))
        ' The D² stage total passes to the D³ stage.
        Block.CreateLink(add9.OutputPorts("Output"), add12.InputPorts("Input1"))
        Block.CreateLink(me84.OutputPorts("Output"), multiply42.InputPorts("Input1"))
        Block.CreateLink(multiply50.OutputPorts("Output"), add9.InputPorts("Input3"))
        Block.CreateLink(me88.OutputPorts("Output"), multiply6.InputPorts("Input1"))
        Block.CreateLink(multiply51.OutputPorts("Output"), multiply50.InputPorts("Input1"))
        Block.CreateLink(me76.OutputPorts("Output"), multiply31.InputPorts("Input1"))
        Block.CreateLink(multiply35.OutputPorts("Output"), add9.InputPorts("Input4"))
        Block.CreateLink(power59.OutputPorts("Output"), multiply49.InputPorts("Input2"))
        Block.CreateLink(power59.OutputPorts("Output"), multiply51.InputPorts("Input2"))
        Block.CreateLink(power59.OutputPorts("Output"), multiply60.InputPorts("Input2"))
        Block.CreateLink(power59.OutputPorts("Output"), multiply36.InputPorts("Input2"))
        Block.CreateLink(me104.OutputPorts("Output"), multiply58.InputPorts("Input1"))
        Block.CreateLink(multiply60.OutputPorts("Output"), multiply35.InputPorts("Input1"))
        Block.CreateLink(me83.OutputPorts("Output"), power59.InputPorts("Exponent"))
        Block.CreateLink(multiply54.OutputPorts("Output"), add9.InputPorts("Input5"))
        Block.CreateLink(me15.OutputPorts("Output"), multiply7.InputPorts("Input1"))
        Block.CreateLink(multiply36.OutputPorts("Output"), multiply54.InputPorts("Input1"))
        Block.CreateLink(me115.OutputPorts("Output"), multiply9.InputPorts("Input1"))
        Block.CreateLink(power31.OutputPorts("Output"), multiply5.InputPorts("Input2"))
        Block.CreateLink(power31.OutputPorts("Output"), multiply42.InputPorts("Input2"))
        Block.CreateLink(power31.OutputPorts("Output"), multiply6.InputPorts("Input2"))
        Block.CreateLink(power31.OutputPorts("Output"), multiply31.InputPorts("Input2"))
        Block.CreateLink(me90.OutputPorts("Output"), multiply19.InputPorts("Input1"))
        Block.CreateLink(multiply5.OutputPorts("Output"), add12.InputPorts("Input2"))
        Block.CreateLink(me108.OutputPorts("Output"), power31.InputPorts("Exponent"))
        Block.CreateLink(me34.OutputPorts("Output"), multiply21.InputPorts("Input1"))
        Block.CreateLink(multiply53.OutputPorts("Output"), add12.InputPorts("Input3"))
        ' The D³ stage total passes to the D⁴ stage.
        Block.CreateLink(add12.OutputPorts("Output"), add2.InputPorts("Input1"))
        Block.CreateLink(power32.OutputPorts("Output"), multiply58.InputPorts("Input2"))
        Block.CreateLink(power32.OutputPorts("Output"), multiply7.InputPorts("Input2"))
        Block.CreateLink(power32.OutputPorts("Output"), multiply9.InputPorts("Input2"))
        Block.CreateLink(power32.OutputPorts("Output"), multiply19.InputPorts("Input2"))
        Block.CreateLink(me96.OutputPorts("Output"), multiply33.InputPorts("Input1"))
        Block.CreateLink(multiply42.OutputPorts("Output"), multiply53.InputPorts("Input1"))
        Block.CreateLink(me107.OutputPorts("Output"), power32.InputPorts("Exponent"))
        Block.CreateLink(multiply55.OutputPorts("Output"), add12.InputPorts("Input4"))
        Block.CreateLink(me13.OutputPorts("Output"), multiply40.InputPorts("Input1"))
        Block.CreateLink(multiply6.OutputPorts("Output"), multiply55.InputPorts("Input1"))
        Block.CreateLink(me89.OutputPorts("Output"), multiply57.InputPorts("Input1"))
        Block.CreateLink(power34.OutputPorts("Output"), multiply21.InputPorts("Input2"))
        Block.CreateLink(power34.OutputPorts("Output"), multiply33.InputPorts("Input2"))
        Block.CreateLink(power34.OutputPorts("Output"), multiply40.InputPorts("Input2"))
        Block.CreateLink(power34.OutputPorts("Output"), multiply57.InputPorts("Input2"))
        Block.CreateLink(multiply38.OutputPorts("Output"), add12.InputPorts("Input5"))
        Block.CreateLink(me29.OutputPorts("Output"), multiply10.InputPorts("Input1"))
        Block.CreateLink(me110.OutputPorts("Output"), power34.InputPorts("Exponent"))
        Block.CreateLink(multiply31.OutputPorts("Output"), multiply38.InputPorts("Input1"))
        Block.CreateLink(power33.OutputPorts("Output"), multiply10.InputPorts("Input2"))
        Block.CreateLink(power33.OutputPorts("Output"), multiply25.InputPorts("Input2"))
        Block.CreateLink(power33.OutputPorts("Output"), multiply32.InputPorts("Input2"))
        Block.CreateLink(power33.OutputPorts("Output"), multiply20.InputPorts("Input2"))
        Block.CreateLink(me103.OutputPorts("Output"), multiply20.InputPorts("Input1"))
        Block.CreateLink(me113.OutputPorts("Output"), power33.InputPorts("Exponent"))
        Block.CreateLink(me123.OutputPorts("Output"), multiply25.InputPorts("Input1"))
        Block.CreateLink(multiply58.OutputPorts("Output"), add2.InputPorts("Input2"))
        Block.CreateLink(multiply59.OutputPorts("Output"), add2.InputPorts("Input3"))
        Block.CreateLink(me6.OutputPorts("Output"), multiply32.InputPorts("Input1"))
        ' The D⁴ stage total passes to the D⁶ stage.
        Block.CreateLink(add2.OutputPorts("Output"), add3.InputPorts("Input1"))
        Block.CreateLink(multiply7.OutputPorts("Output"), multiply59.InputPorts("Input1"))
        Block.CreateLink(multiply8.OutputPorts("Output"), add2.InputPorts("Input4"))
        Block.CreateLink(multiply9.OutputPorts("Output"), multiply8.InputPorts("Input1"))
        Block.CreateLink(multiply10.OutputPorts("Output"), add3.InputPorts("Input2"))
        Block.CreateLink(me7.OutputPorts("Output"), divide1.InputPorts("Input2"))
        Block.CreateLink(multiply11.OutputPorts("Output"), add3.InputPorts("Input3"))
        Block.CreateLink(multiply18.OutputPorts("Output"), add2.InputPorts("Input5"))
        ' add3's total feeds the final stage, add6, which adds the D⁵ terms and yields the
        ' complete 28-term sum P.
        Block.CreateLink(add3.OutputPorts("Output"), add6.InputPorts("Input1"))
        Block.CreateLink(multiply19.OutputPorts("Output"), multiply18.InputPorts("Input1"))
        Block.CreateLink(multiply20.OutputPorts("Output"), multiply11.InputPorts("Input1"))
        Block.CreateLink(multiply12.OutputPorts("Output"), add3.InputPorts("Input4"))
        ' divide1 is the only block linked to the exported Airflow Calculation port.
        Block.CreateLink(divide1.OutputPorts("Output"), OutputPorts("Airflow Calculation"))
        Block.CreateLink(multiply25.OutputPorts("Output"), multiply12.InputPorts("Input1"))
        Block.CreateLink(multiply21.OutputPorts("Output"), add6.InputPorts("Input2"))
        Block.CreateLink(multiply22.OutputPorts("Output"), add3.InputPorts("Input5"))
        Block.CreateLink(multiply23.OutputPorts("Output"), add6.InputPorts("Input3"))
        ' P goes both to the comparison and to multiplexer Input0. The comparison therefore tests
        ' the same value the multiplexer may pass on.
        Block.CreateLink(add6.OutputPorts("Output"), belowDeadband.InputPorts("Input1"))
        Block.CreateLink(add6.OutputPorts("Output"), multiplexer1.InputPorts("Input0"))
        Block.CreateLink(multiply32.OutputPorts("Output"), multiply22.InputPorts("Input1"))
        Block.CreateLink(multiply33.OutputPorts("Output"), multiply23.InputPorts("Input1"))
        Block.CreateLink(multiply39.OutputPorts("Output"), add6.InputPorts("Input4"))
        Block.CreateLink(multiply40.OutputPorts("Output"), multiply39.InputPorts("Input1"))
        Block.CreateLink(multiply56.OutputPorts("Output"), add6.InputPorts("Input5"))
        Block.CreateLink(multiply57.OutputPorts("Output"), multiply56.InputPorts("Input1"))
        ' Whichever value the multiplexer selects is divided by 2.11888 before it leaves the
        ' block.
        Block.CreateLink(multiplexer1.OutputPorts("Output"), divide1.InputPorts("Input1"))
        ' The LessThan result drives the multiplexer's choice. When P is below outDeadband the
        ' comparison holds. If Select then picks Input1, the output is outDeadband itself instead
        ' of P, so that constant acts as a lower bound.
        Block.CreateLink(belowDeadband.OutputPorts("Output"), multiplexer1.InputPorts("Select"))
        ' outDeadband drives both the threshold and multiplexer Input1, so changing the threshold
        ' also changes the substituted value. Giving them different values would need a second
        ' constant.
        Block.CreateLink(outDeadband.OutputPorts("Output"), belowDeadband.InputPorts("Input2"))
        Block.CreateLink(outDeadband.OutputPorts("Output"), multiplexer1.InputPorts("Input1"))
        'ported link
        Block.CreateLink(InputPorts("Velocity Pressure"), divide.InputPorts("Input1"))
        ' Damper Position reaches multiply37, multiply16, multiply4 and multiply30 for the four D¹
        ' terms.
        Block.CreateLink(InputPorts("Damper Position"), multiply37.InputPorts("Input1"))
        Block.CreateLink(InputPorts("Damper Position"), multiply16.InputPorts("Input1"))
        Block.CreateLink(InputPorts("Damper Position"), multiply4.InputPorts("Input1"))
        Block.CreateLink(InputPorts("Damper Position"), multiply30.InputPorts("Input1"))
        ' Damper Position also feeds the five Power blocks. Their exponents 2, 6, 5, 3 and 4 come
        ' from me83, me113, me110, me108 and me107.
        Block.CreateLink(InputPorts("Damper Position"), power59.InputPorts("Input"))
        Block.CreateLink(InputPorts("Damper Position"), power33.InputPorts("Input"))
        Block.CreateLink(InputPorts("Damper Position"), power34.InputPorts("Input"))
        Block.CreateLink(InputPorts("Damper Position"), power31.InputPorts("Input"))
        Block.CreateLink(InputPorts("Damper Position"), power32.InputPorts("Input"))

    End Sub

#End Region
End Class
