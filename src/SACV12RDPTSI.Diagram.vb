' Builds a block diagram that turns a velocity pressure and a damper position into one airflow
' value. Velocity pressure is divided by a constant and square-rooted into a term S. Power blocks
' then make S squared, S cubed, and the damper position D raised to the powers 2 through 6.
' Multiply blocks form 28 products, each of a coefficient constant, a power of D (0 to 6) and a
' power of S (0 to 3), and a chain of seven Add blocks sums them one D-degree at a time. The total
' passes a LessThan/Multiplexer pair against one more constant, is divided by 2.11888 and leaves
' on the exported output.
Imports System.Drawing
Imports Distech.Gpl.Model.Shapes
Imports Distech.Gpl.Model.Shapes.Blocks

Partial Public Class SACV12RDPTSI
    Inherits CompositeBlock

    ''' <summary>
    ''' Builds the whole diagram in four passes: create every block, set its bounds and constant
    ''' values, add each block to the composite's Shapes, then wire outputs to inputs with
    ''' Block.CreateLink. Wiring comes last because every link names ports on blocks that already
    ''' exist, including the composite's own exported ports made just before the layout pass. All
    ''' port lookups are by string, so a misspelt or renamed port name is not caught at compile
    ''' time.
    ''' </summary>
    Public Sub CreateBlocks()

        ' Sets the size of the composite's inner drawing page. Every Bounds rectangle and port
        ' Point below uses the same System.Drawing pixel coordinates, where x grows to the right
        ' and y grows downward.
        MyBase.PageSize = New Size(1100, 1700)

        ' Each block is held in a local only long enough to be configured, added to Shapes and
        ' linked; once added, the Shapes collection keeps the reference. The three-digit suffix
        ' roughly follows the top-to-bottom layout rather than the data flow. A block's role must
        ' therefore be read from the CreateLink calls at the end, not from its number or its
        ' neighbours in this list.
        Dim _Block001 As New Divide()
        Dim _Block002 As New InternalConstantNumeric()
        Dim _Block003 As New SquareRoot()
        ' TextShape blocks like this one only display a number. None of them appears in any
        ' CreateLink call, so they have no effect on the computed airflow and can be moved or
        ' relabelled freely.
        Dim _Block004 As New TextShape()
        ' _Block005 becomes the constant term of the polynomial. It goes straight into the first
        ' adder, with no multiplication by S or by the damper position.
        Dim _Block005 As New InternalConstantNumeric()
        Dim _Block006 As New TextShape()
        Dim _Block007 As New Multiply()
        Dim _Block008 As New InternalConstantNumeric()
        Dim _Block009 As New TextShape()
        Dim _Block010 As New Add()
        Dim _Block011 As New InternalConstantNumeric()
        Dim _Block012 As New TextShape()
        Dim _Block013 As New Multiply()
        Dim _Block014 As New InternalConstantNumeric()
        Dim _Block015 As New TextShape()
        Dim _Block016 As New InternalConstantNumeric()
        Dim _Block017 As New Multiply()
        Dim _Block018 As New Add()
        Dim _Block019 As New TextShape()
        Dim _Block020 As New InternalConstantNumeric()
        Dim _Block021 As New Power()
        Dim _Block022 As New TextShape()
        Dim _Block023 As New Multiply()
        Dim _Block024 As New InternalConstantNumeric()
        Dim _Block025 As New InternalConstantNumeric()
        Dim _Block026 As New TextShape()
        Dim _Block027 As New Multiply()
        Dim _Block028 As New InternalConstantNumeric()
        Dim _Block029 As New InternalConstantNumeric()
        Dim _Block030 As New TextShape()
        Dim _Block031 As New Multiply()
        Dim _Block032 As New InternalConstantNumeric()
        Dim _Block033 As New Power()
        Dim _Block034 As New TextShape()
        Dim _Block035 As New Multiply()
        Dim _Block036 As New InternalConstantNumeric()
        Dim _Block037 As New Multiply()
        Dim _Block038 As New TextShape()
        Dim _Block039 As New InternalConstantNumeric()
        Dim _Block040 As New Multiply()
        Dim _Block041 As New TextShape()
        Dim _Block042 As New Multiply()
        Dim _Block043 As New InternalConstantNumeric()
        Dim _Block044 As New TextShape()
        Dim _Block045 As New InternalConstantNumeric()
        Dim _Block046 As New TextShape()
        Dim _Block047 As New Multiply()
        Dim _Block048 As New Add()
        Dim _Block049 As New InternalConstantNumeric()
        Dim _Block050 As New TextShape()
        Dim _Block051 As New Multiply()
        Dim _Block052 As New InternalConstantNumeric()
        Dim _Block053 As New TextShape()
        Dim _Block054 As New Multiply()
        Dim _Block055 As New InternalConstantNumeric()
        Dim _Block056 As New Multiply()
        Dim _Block057 As New TextShape()
        Dim _Block058 As New Power()
        Dim _Block059 As New InternalConstantNumeric()
        Dim _Block060 As New Multiply()
        Dim _Block061 As New TextShape()
        Dim _Block062 As New InternalConstantNumeric()
        Dim _Block063 As New Multiply()
        Dim _Block064 As New InternalConstantNumeric()
        Dim _Block065 As New TextShape()
        Dim _Block066 As New Multiply()
        Dim _Block067 As New InternalConstantNumeric()
        Dim _Block068 As New TextShape()
        Dim _Block069 As New Power()
        Dim _Block070 As New InternalConstantNumeric()
        Dim _Block071 As New TextShape()
        Dim _Block072 As New Multiply()
        Dim _Block073 As New InternalConstantNumeric()
        Dim _Block074 As New InternalConstantNumeric()
        Dim _Block075 As New Multiply()
        Dim _Block076 As New Add()
        Dim _Block077 As New TextShape()
        Dim _Block078 As New Power()
        Dim _Block079 As New InternalConstantNumeric()
        Dim _Block080 As New Multiply()
        Dim _Block081 As New TextShape()
        Dim _Block082 As New InternalConstantNumeric()
        Dim _Block083 As New Multiply()
        Dim _Block084 As New InternalConstantNumeric()
        Dim _Block085 As New TextShape()
        Dim _Block086 As New Multiply()
        Dim _Block087 As New InternalConstantNumeric()
        Dim _Block088 As New Power()
        Dim _Block089 As New TextShape()
        Dim _Block090 As New Multiply()
        Dim _Block091 As New InternalConstantNumeric()
        Dim _Block092 As New InternalConstantNumeric()
        Dim _Block093 As New TextShape()
        Dim _Block094 As New Multiply()
        Dim _Block095 As New Power()
        Dim _Block096 As New InternalConstantNumeric()
        Dim _Block097 As New TextShape()
        Dim _Block098 As New InternalConstantNumeric()
        Dim _Block099 As New InternalConstantNumeric()
        Dim _Block100 As New Multiply()
        Dim _Block101 As New TextShape()
        Dim _Block102 As New Multiply()
        Dim _Block103 As New InternalConstantNumeric()
        Dim _Block104 As New Add()
        ' Blocks _Block105 to _Block126 hold no constants of their own. They are the remaining
        ' coefficient-times-power and times-S products of the fourth, fifth and sixth
        ' damper-position groups, plus the three adders that sum those groups. Their coefficients
        ' were declared further up among the numbered constants.
        Dim _Block105 As New Multiply()
        Dim _Block106 As New Multiply()
        Dim _Block107 As New Multiply()
        Dim _Block108 As New Multiply()
        Dim _Block109 As New Multiply()
        Dim _Block110 As New Multiply()
        Dim _Block111 As New Add()
        Dim _Block112 As New Multiply()
        Dim _Block113 As New Multiply()
        Dim _Block114 As New Multiply()
        Dim _Block115 As New Multiply()
        Dim _Block116 As New Multiply()
        Dim _Block117 As New Multiply()
        Dim _Block118 As New Multiply()
        Dim _Block119 As New Add()
        Dim _Block120 As New Multiply()
        Dim _Block121 As New Multiply()
        Dim _Block122 As New Multiply()
        Dim _Block123 As New Multiply()
        Dim _Block124 As New Multiply()
        Dim _Block125 As New Divide()
        Dim _Block126 As New Multiply()
        Dim _Block127 As New InternalConstantNumeric()
        ' _Block128 to _Block130 form the last stage before the final division. The LessThan
        ' compares the summed polynomial with the _Block130 constant, and its result drives the
        ' Multiplexer's Select, which picks either the polynomial or that same constant.
        Dim _Block128 As New Multiplexer()
        Dim _Block129 As New LessThan()
        Dim _Block130 As New InternalConstantNumeric()
        ' The composite's two inputs and one output are created by name. The link section later
        ' finds them with Me.InputPorts and Me.OutputPorts using these exact strings, so renaming
        ' a port here means renaming every lookup of it below. Each Point only sets where the port
        ' is drawn.
        Me.CreateExportedInput("Velocity Pressure", PortType.Numeric, New System.Drawing.Point(60, 12))
        Me.CreateExportedInput("Damper Position", PortType.Numeric, New System.Drawing.Point(60, 36))
        Me.CreateExportedOutput("Airflow Calculation", PortType.Numeric, New System.Drawing.Point(996, 1380))
        ' _Block001 divides the velocity pressure on its Input1 by the 248.84 constant from
        ' _Block002 on its Input2. The quotient feeds the square root, so S = sqrt(VP / 248.84).
        ' For example, VP = 248.84 gives a quotient of 1 and S = 1, while VP = 62.21 gives 0.25
        ' and S = 0.5.
        _Block001.Bounds = New Rectangle(372, 12, 96, 60)
        _Block002.SingleValue = 248.84
        _Block002.Bounds = New Rectangle(252, 48, 96, 12)
        ' _Block003 takes the square root of that quotient, and its output S is the most widely
        ' shared value in the diagram. It feeds seven Multiply blocks directly, one per
        ' damper-position degree 0 through 6, and the two Power blocks that make S squared and S
        ' cubed. A velocity pressure of zero makes S zero, which cancels every term except the
        ' seven that carry no S factor.
        _Block003.Bounds = New Rectangle(576, 84, 96, 48)
        ' The label styling is repeated identically for all 28 numbered labels, so a change of
        ' look has to be made on each one.
        _Block004.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block004.Text = "1"
        _Block004.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block004.BorderVisible = True
        _Block004.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block004.Bounds = New Rectangle(12, 120, 48, 26)
        _Block005.SingleValue = 2.380929
        _Block005.Bounds = New Rectangle(12, 144, 96, 12)
        _Block006.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block006.Text = "2"
        _Block006.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block006.BorderVisible = True
        _Block006.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block006.Bounds = New Rectangle(12, 156, 48, 26)
        _Block007.Bounds = New Rectangle(444, 168, 96, 60)
        ' _Block008 is multiplied by S in _Block007, giving the first-power-of-S term of the
        ' degree-0 group.
        _Block008.SingleValue = -16.65776
        _Block008.Bounds = New Rectangle(12, 180, 96, 12)
        _Block009.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block009.Text = "3"
        _Block009.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block009.BorderVisible = True
        _Block009.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block009.Bounds = New Rectangle(12, 192, 48, 26)
        _Block010.Bounds = New Rectangle(648, 204, 96, 84)
        ' _Block011 and _Block014 are the coefficients of S squared and S cubed in the same first
        ' adder. With the damper position at zero the diagram therefore sums 2.380929 - 16.65776 S
        ' + 32.48442 S^2 - 12.12455 S^3. At S = 1 that is 6.083039; at S = 0.5 it is 2.380929 -
        ' 8.32888 + 8.121105 - 1.51556875 = 0.65758525.
        _Block011.SingleValue = 32.48442
        _Block011.Bounds = New Rectangle(12, 216, 96, 12)
        _Block012.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block012.Text = "4"
        _Block012.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block012.BorderVisible = True
        _Block012.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block012.Bounds = New Rectangle(12, 228, 48, 26)
        _Block013.Bounds = New Rectangle(444, 228, 96, 60)
        _Block014.SingleValue = -12.12455
        _Block014.Bounds = New Rectangle(12, 252, 96, 12)
        _Block015.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block015.Text = "5"
        _Block015.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block015.BorderVisible = True
        _Block015.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block015.Bounds = New Rectangle(12, 264, 48, 26)
        ' _Block016 is the first of four coefficients on the first power of the damper position.
        ' This group is built in a different order from the higher groups. Here the damper
        ' position is multiplied by S, S squared or S cubed first, and that product then by the
        ' coefficient. In the higher groups the coefficient is multiplied by the power of the
        ' damper position first. Both orders give the same product up to rounding.
        _Block016.SingleValue = 0.004961982
        _Block016.Bounds = New Rectangle(12, 288, 96, 12)
        _Block017.Bounds = New Rectangle(444, 288, 96, 60)
        ' _Block018 is the second adder in the chain. Input1 carries the first adder's total, and
        ' Input2 to Input5 add the four first-degree terms. With S = 1 and a damper position of 1,
        ' those terms total 0.004961982 + 4.93837 + 5.899531 - 5.741876 = 5.100986982, so the
        ' adder outputs 6.083039 + 5.100987 = 11.184026.
        _Block018.Bounds = New Rectangle(780, 288, 96, 96)
        _Block019.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block019.Text = "6"
        _Block019.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block019.BorderVisible = True
        _Block019.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block019.Bounds = New Rectangle(12, 300, 48, 26)
        _Block020.SingleValue = 4.93837
        _Block020.Bounds = New Rectangle(12, 324, 96, 12)
        ' _Block021 raises S to the exponent arriving on its Exponent port from _Block025, making
        ' S squared. Its output feeds seven multiplies, one in each damper-position degree group.
        _Block021.Bounds = New Rectangle(252, 324, 108, 60)
        _Block022.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block022.Text = "7"
        _Block022.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block022.BorderVisible = True
        _Block022.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block022.Bounds = New Rectangle(12, 336, 48, 26)
        _Block023.Bounds = New Rectangle(444, 348, 96, 60)
        _Block024.SingleValue = 5.899531
        _Block024.Bounds = New Rectangle(12, 360, 96, 12)
        ' Each exponent is a constant linked into a Power block's Exponent port, not a property of
        ' that block. Changing a power therefore means changing a value like this one: 2 here for
        ' S squared, 3 in _Block029 for S cubed.
        _Block025.SingleValue = 2
        _Block025.Bounds = New Rectangle(132, 360, 96, 12)
        _Block026.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block026.Text = "8"
        _Block026.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block026.BorderVisible = True
        _Block026.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block026.Bounds = New Rectangle(12, 372, 48, 26)
        ' _Block027 multiplies the damper-position-times-S product from _Block031 by the 4.93837
        ' coefficient, giving the D times S term.
        _Block027.Bounds = New Rectangle(600, 384, 96, 60)
        _Block028.SingleValue = -5.741876
        _Block028.Bounds = New Rectangle(12, 396, 96, 12)
        _Block029.SingleValue = 3
        _Block029.Bounds = New Rectangle(132, 396, 96, 12)
        _Block030.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block030.Text = "9"
        _Block030.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block030.BorderVisible = True
        _Block030.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block030.Bounds = New Rectangle(12, 408, 48, 26)
        _Block031.Bounds = New Rectangle(444, 408, 96, 60)
        ' _Block032 opens the damper-position-squared group. Its coefficient and those of
        ' _Block036, _Block039 and _Block043 are multiplied by D squared from _Block058, then by
        ' 1, S, S squared and S cubed respectively, and summed in _Block048. At S = 1 the four
        ' coefficients total -0.42075739, so D = 1 lowers the running sum by about 0.4208.
        _Block032.SingleValue = -0.07017589
        _Block032.Bounds = New Rectangle(12, 432, 96, 12)
        ' _Block033 cubes S, using exponent 3 from _Block029. It supplies the S cubed factor to
        ' one multiply in every degree group: _Block017, _Block042, _Block063, _Block090,
        ' _Block110, _Block124 and _Block117.
        _Block033.Bounds = New Rectangle(240, 432, 108, 60)
        _Block034.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block034.Text = "10"
        _Block034.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block034.BorderVisible = True
        _Block034.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block034.Bounds = New Rectangle(12, 444, 48, 26)
        _Block035.Bounds = New Rectangle(600, 444, 96, 60)
        _Block036.SingleValue = 0.2670155
        _Block036.Bounds = New Rectangle(12, 468, 96, 12)
        _Block037.Bounds = New Rectangle(444, 468, 96, 60)
        _Block038.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block038.Text = "11"
        _Block038.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block038.BorderVisible = True
        _Block038.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block038.Bounds = New Rectangle(12, 480, 48, 26)
        _Block039.SingleValue = -1.909047
        _Block039.Bounds = New Rectangle(12, 504, 96, 12)
        _Block040.Bounds = New Rectangle(600, 504, 96, 60)
        _Block041.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block041.Text = "12"
        _Block041.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block041.BorderVisible = True
        _Block041.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block041.Bounds = New Rectangle(12, 516, 48, 26)
        _Block042.Bounds = New Rectangle(444, 528, 96, 60)
        _Block043.SingleValue = 1.29145
        _Block043.Bounds = New Rectangle(12, 540, 96, 12)
        _Block044.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block044.Text = "13"
        _Block044.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block044.BorderVisible = True
        _Block044.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block044.Bounds = New Rectangle(12, 552, 48, 26)
        ' _Block045 opens the damper-position-cubed group, which _Block076 sums together with
        ' _Block049, _Block052 and _Block055 multiplied by S, S squared and S cubed. At S = 1
        ' these four coefficients total 0.029448528.
        _Block045.SingleValue = 0.005649658
        _Block045.Bounds = New Rectangle(12, 576, 96, 12)
        _Block046.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block046.Text = "14"
        _Block046.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block046.BorderVisible = True
        _Block046.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block046.Bounds = New Rectangle(12, 588, 48, 26)
        _Block047.Bounds = New Rectangle(444, 600, 96, 60)
        _Block048.Bounds = New Rectangle(756, 600, 96, 96)
        _Block049.SingleValue = -0.02626923
        _Block049.Bounds = New Rectangle(12, 612, 96, 12)
        _Block050.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block050.Text = "15"
        _Block050.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block050.BorderVisible = True
        _Block050.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block050.Bounds = New Rectangle(12, 624, 48, 26)
        _Block051.Bounds = New Rectangle(600, 624, 96, 60)
        _Block052.SingleValue = 0.1288241
        _Block052.Bounds = New Rectangle(12, 648, 96, 12)
        _Block053.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block053.Text = "16"
        _Block053.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block053.BorderVisible = True
        _Block053.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block053.Bounds = New Rectangle(12, 660, 48, 26)
        _Block054.Bounds = New Rectangle(444, 660, 96, 60)
        _Block055.SingleValue = -0.078756
        _Block055.Bounds = New Rectangle(12, 684, 96, 12)
        _Block056.Bounds = New Rectangle(600, 684, 96, 60)
        _Block057.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block057.Text = "17"
        _Block057.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block057.BorderVisible = True
        _Block057.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block057.Bounds = New Rectangle(12, 696, 48, 26)
        ' _Block058 squares the damper position, using exponent 2 from _Block062. There is no
        ' Power block for the first power: the damper position is linked straight into the four
        ' first-degree multiplies.
        _Block058.Bounds = New Rectangle(252, 696, 108, 60)
        ' _Block059 opens the fourth-power group, with _Block064, _Block067 and _Block070 as its
        ' S, S squared and S cubed coefficients. All four are multiplied by D to the fourth from
        ' _Block078 and summed in _Block104. At S = 1 the coefficients total -0.000548156.
        _Block059.SingleValue = -0.000159971
        _Block059.Bounds = New Rectangle(12, 720, 96, 12)
        _Block060.Bounds = New Rectangle(444, 720, 96, 60)
        _Block061.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block061.Text = "18"
        _Block061.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block061.BorderVisible = True
        _Block061.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block061.Bounds = New Rectangle(12, 732, 48, 26)
        _Block062.SingleValue = 2
        _Block062.Bounds = New Rectangle(132, 732, 96, 12)
        _Block063.Bounds = New Rectangle(600, 744, 96, 60)
        _Block064.SingleValue = 0.001056268
        _Block064.Bounds = New Rectangle(12, 756, 96, 12)
        _Block065.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block065.Text = "19"
        _Block065.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block065.BorderVisible = True
        _Block065.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block065.Bounds = New Rectangle(12, 768, 48, 26)
        _Block066.Bounds = New Rectangle(444, 780, 96, 60)
        _Block067.SingleValue = -0.003447913
        _Block067.Bounds = New Rectangle(12, 792, 96, 12)
        _Block068.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block068.Text = "20"
        _Block068.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block068.BorderVisible = True
        _Block068.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block068.Bounds = New Rectangle(12, 804, 48, 26)
        ' _Block069 cubes the damper position, using exponent 3 from _Block073.
        _Block069.Bounds = New Rectangle(264, 816, 108, 60)
        _Block070.SingleValue = 0.00200346
        _Block070.Bounds = New Rectangle(12, 828, 96, 12)
        _Block071.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block071.Text = "21"
        _Block071.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block071.BorderVisible = True
        _Block071.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block071.Bounds = New Rectangle(12, 840, 48, 26)
        _Block072.Bounds = New Rectangle(444, 840, 96, 60)
        _Block073.SingleValue = 3
        _Block073.Bounds = New Rectangle(144, 852, 96, 12)
        ' _Block074 opens the fifth-power group, with _Block079, _Block084 and _Block087 as its S,
        ' S squared and S cubed coefficients. All four are multiplied by D to the fifth from
        ' _Block088, and this group is summed last, in _Block119. At S = 1 the coefficients total
        ' about 4.85E-06.
        _Block074.SingleValue = 1.880683E-06
        _Block074.Bounds = New Rectangle(12, 864, 96, 12)
        _Block075.Bounds = New Rectangle(600, 864, 96, 60)
        _Block076.Bounds = New Rectangle(756, 864, 96, 96)
        _Block077.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block077.Text = "22"
        _Block077.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block077.BorderVisible = True
        _Block077.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block077.Bounds = New Rectangle(12, 876, 48, 26)
        _Block078.Bounds = New Rectangle(264, 876, 108, 60)
        _Block079.SingleValue = -1.413711E-05
        _Block079.Bounds = New Rectangle(12, 900, 96, 12)
        _Block080.Bounds = New Rectangle(444, 900, 96, 60)
        _Block081.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block081.Text = "23"
        _Block081.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block081.BorderVisible = True
        _Block081.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block081.Bounds = New Rectangle(12, 912, 48, 26)
        _Block082.SingleValue = 4
        _Block082.Bounds = New Rectangle(156, 912, 96, 12)
        _Block083.Bounds = New Rectangle(600, 924, 96, 60)
        _Block084.SingleValue = 3.940074E-05
        _Block084.Bounds = New Rectangle(12, 936, 96, 12)
        _Block085.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block085.Text = "24"
        _Block085.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block085.BorderVisible = True
        _Block085.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block085.Bounds = New Rectangle(12, 948, 48, 26)
        _Block086.Bounds = New Rectangle(444, 960, 96, 60)
        _Block087.SingleValue = -2.229167E-05
        _Block087.Bounds = New Rectangle(12, 972, 96, 12)
        _Block088.Bounds = New Rectangle(276, 972, 108, 60)
        _Block089.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block089.Text = "25"
        _Block089.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block089.BorderVisible = True
        _Block089.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block089.Bounds = New Rectangle(12, 984, 48, 26)
        _Block090.Bounds = New Rectangle(600, 984, 96, 60)
        ' _Block091 opens the sixth-power group, with _Block096, _Block099 and _Block103, all
        ' multiplied by D to the sixth from _Block095 and summed in _Block111. The coefficients
        ' are tiny, but the power grows fast: D = 10 makes D^6 = 1,000,000, so -7.761317E-09 alone
        ' contributes about -0.00776.
        _Block091.SingleValue = -7.761317E-09
        _Block091.Bounds = New Rectangle(12, 1008, 96, 12)
        _Block092.SingleValue = 5
        _Block092.Bounds = New Rectangle(156, 1008, 96, 12)
        _Block093.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block093.Text = "26"
        _Block093.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block093.BorderVisible = True
        _Block093.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block093.Bounds = New Rectangle(12, 1020, 48, 26)
        _Block094.Bounds = New Rectangle(444, 1020, 96, 60)
        _Block095.Bounds = New Rectangle(276, 1032, 108, 60)
        _Block096.SingleValue = 6.161329E-08
        _Block096.Bounds = New Rectangle(12, 1044, 96, 12)
        _Block097.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block097.Text = "27"
        _Block097.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block097.BorderVisible = True
        _Block097.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block097.Bounds = New Rectangle(12, 1056, 48, 26)
        _Block098.SingleValue = 6
        _Block098.Bounds = New Rectangle(156, 1068, 96, 12)
        _Block099.SingleValue = -1.601369E-07
        _Block099.Bounds = New Rectangle(12, 1080, 96, 12)
        _Block100.Bounds = New Rectangle(444, 1080, 96, 60)
        _Block101.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        _Block101.Text = "28"
        _Block101.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        _Block101.BorderVisible = True
        _Block101.Font = New Font("Arial", 16, System.Drawing.FontStyle.Regular)
        _Block101.Bounds = New Rectangle(12, 1092, 48, 26)
        _Block102.Bounds = New Rectangle(600, 1104, 96, 60)
        _Block103.SingleValue = 8.925582E-08
        _Block103.Bounds = New Rectangle(12, 1116, 96, 12)
        _Block104.Bounds = New Rectangle(780, 1128, 96, 96)
        _Block105.Bounds = New Rectangle(444, 1140, 96, 60)
        _Block106.Bounds = New Rectangle(600, 1164, 96, 60)
        _Block107.Bounds = New Rectangle(444, 1200, 96, 60)
        _Block108.Bounds = New Rectangle(36, 1212, 96, 60)
        _Block109.Bounds = New Rectangle(192, 1224, 96, 60)
        _Block110.Bounds = New Rectangle(600, 1224, 96, 60)
        _Block111.Bounds = New Rectangle(780, 1236, 96, 96)
        _Block112.Bounds = New Rectangle(444, 1260, 96, 60)
        _Block113.Bounds = New Rectangle(36, 1272, 96, 60)
        _Block114.Bounds = New Rectangle(192, 1284, 96, 60)
        _Block115.Bounds = New Rectangle(36, 1332, 96, 60)
        _Block116.Bounds = New Rectangle(444, 1332, 96, 60)
        _Block117.Bounds = New Rectangle(192, 1344, 96, 60)
        _Block118.Bounds = New Rectangle(600, 1344, 96, 60)
        _Block119.Bounds = New Rectangle(780, 1344, 96, 96)
        _Block120.Bounds = New Rectangle(36, 1392, 96, 60)
        _Block121.Bounds = New Rectangle(444, 1392, 96, 60)
        _Block122.Bounds = New Rectangle(600, 1404, 96, 60)
        _Block123.Bounds = New Rectangle(444, 1452, 96, 60)
        _Block124.Bounds = New Rectangle(600, 1464, 96, 60)
        _Block125.Bounds = New Rectangle(960, 1476, 96, 60)
        _Block126.Bounds = New Rectangle(444, 1512, 96, 60)
        ' _Block127 is the divisor of the final Divide. The selected value is divided by 2.11888
        ' before it reaches the exported output, so the S = 1, D = 0 sum of 6.083039 leaves as
        ' about 2.8709 when the multiplexer passes the polynomial through.
        _Block127.SingleValue = 2.11888
        _Block127.Bounds = New Rectangle(840, 1512, 96, 12)
        _Block128.Bounds = New Rectangle(960, 1584, 96, 72)
        _Block129.Bounds = New Rectangle(804, 1644, 120, 60)
        ' No SingleValue is assigned to _Block130 in this method, so it keeps whatever value the
        ' block starts with. It is used twice: as the LessThan threshold and as the Multiplexer's
        ' Input1.
        _Block130.Bounds = New Rectangle(636, 1680, 96, 12)
        ' All 130 blocks, labels included, are added to the composite's Shapes in declaration
        ' order, and all of them before the first CreateLink call.
        MyBase.Shapes.Add(_Block001)
        MyBase.Shapes.Add(_Block002)
        MyBase.Shapes.Add(_Block003)
        MyBase.Shapes.Add(_Block004)
        MyBase.Shapes.Add(_Block005)
        MyBase.Shapes.Add(_Block006)
        MyBase.Shapes.Add(_Block007)
        MyBase.Shapes.Add(_Block008)
        MyBase.Shapes.Add(_Block009)
        MyBase.Shapes.Add(_Block010)
        MyBase.Shapes.Add(_Block011)
        MyBase.Shapes.Add(_Block012)
        MyBase.Shapes.Add(_Block013)
        MyBase.Shapes.Add(_Block014)
        MyBase.Shapes.Add(_Block015)
        MyBase.Shapes.Add(_Block016)
        MyBase.Shapes.Add(_Block017)
        MyBase.Shapes.Add(_Block018)
        MyBase.Shapes.Add(_Block019)
        MyBase.Shapes.Add(_Block020)
        MyBase.Shapes.Add(_Block021)
        MyBase.Shapes.Add(_Block022)
        MyBase.Shapes.Add(_Block023)
        MyBase.Shapes.Add(_Block024)
        MyBase.Shapes.Add(_Block025)
        MyBase.Shapes.Add(_Block026)
        MyBase.Shapes.Add(_Block027)
        MyBase.Shapes.Add(_Block028)
        MyBase.Shapes.Add(_Block029)
        MyBase.Shapes.Add(_Block030)
        MyBase.Shapes.Add(_Block031)
        MyBase.Shapes.Add(_Block032)
        MyBase.Shapes.Add(_Block033)
        MyBase.Shapes.Add(_Block034)
        MyBase.Shapes.Add(_Block035)
        MyBase.Shapes.Add(_Block036)
        MyBase.Shapes.Add(_Block037)
        MyBase.Shapes.Add(_Block038)
        MyBase.Shapes.Add(_Block039)
        MyBase.Shapes.Add(_Block040)
        MyBase.Shapes.Add(_Block041)
        MyBase.Shapes.Add(_Block042)
        MyBase.Shapes.Add(_Block043)
        MyBase.Shapes.Add(_Block044)
        MyBase.Shapes.Add(_Block045)
        MyBase.Shapes.Add(_Block046)
        MyBase.Shapes.Add(_Block047)
        MyBase.Shapes.Add(_Block048)
        MyBase.Shapes.Add(_Block049)
        MyBase.Shapes.Add(_Block050)
        MyBase.Shapes.Add(_Block051)
        MyBase.Shapes.Add(_Block052)
        MyBase.Shapes.Add(_Block053)
        MyBase.Shapes.Add(_Block054)
        MyBase.Shapes.Add(_Block055)
        MyBase.Shapes.Add(_Block056)
        MyBase.Shapes.Add(_Block057)
        MyBase.Shapes.Add(_Block058)
        MyBase.Shapes.Add(_Block059)
        MyBase.Shapes.Add(_Block060)
        MyBase.Shapes.Add(_Block061)
        MyBase.Shapes.Add(_Block062)
        MyBase.Shapes.Add(_Block063)
        MyBase.Shapes.Add(_Block064)
        MyBase.Shapes.Add(_Block065)
        MyBase.Shapes.Add(_Block066)
        MyBase.Shapes.Add(_Block067)
        MyBase.Shapes.Add(_Block068)
        MyBase.Shapes.Add(_Block069)
        MyBase.Shapes.Add(_Block070)
        MyBase.Shapes.Add(_Block071)
        MyBase.Shapes.Add(_Block072)
        MyBase.Shapes.Add(_Block073)
        MyBase.Shapes.Add(_Block074)
        MyBase.Shapes.Add(_Block075)
        MyBase.Shapes.Add(_Block076)
        MyBase.Shapes.Add(_Block077)
        MyBase.Shapes.Add(_Block078)
        MyBase.Shapes.Add(_Block079)
        MyBase.Shapes.Add(_Block080)
        MyBase.Shapes.Add(_Block081)
        MyBase.Shapes.Add(_Block082)
        MyBase.Shapes.Add(_Block083)
        MyBase.Shapes.Add(_Block084)
        MyBase.Shapes.Add(_Block085)
        MyBase.Shapes.Add(_Block086)
        MyBase.Shapes.Add(_Block087)
        MyBase.Shapes.Add(_Block088)
        MyBase.Shapes.Add(_Block089)
        MyBase.Shapes.Add(_Block090)
        MyBase.Shapes.Add(_Block091)
        MyBase.Shapes.Add(_Block092)
        MyBase.Shapes.Add(_Block093)
        MyBase.Shapes.Add(_Block094)
        MyBase.Shapes.Add(_Block095)
        MyBase.Shapes.Add(_Block096)
        MyBase.Shapes.Add(_Block097)
        MyBase.Shapes.Add(_Block098)
        MyBase.Shapes.Add(_Block099)
        MyBase.Shapes.Add(_Block100)
        MyBase.Shapes.Add(_Block101)
        MyBase.Shapes.Add(_Block102)
        MyBase.Shapes.Add(_Block103)
        MyBase.Shapes.Add(_Block104)
        MyBase.Shapes.Add(_Block105)
        MyBase.Shapes.Add(_Block106)
        MyBase.Shapes.Add(_Block107)
        MyBase.Shapes.Add(_Block108)
        MyBase.Shapes.Add(_Block109)
        MyBase.Shapes.Add(_Block110)
        MyBase.Shapes.Add(_Block111)
        MyBase.Shapes.Add(_Block112)
        MyBase.Shapes.Add(_Block113)
        MyBase.Shapes.Add(_Block114)
        MyBase.Shapes.Add(_Block115)
        MyBase.Shapes.Add(_Block116)
        MyBase.Shapes.Add(_Block117)
        MyBase.Shapes.Add(_Block118)
        MyBase.Shapes.Add(_Block119)
        MyBase.Shapes.Add(_Block120)
        MyBase.Shapes.Add(_Block121)
        MyBase.Shapes.Add(_Block122)
        MyBase.Shapes.Add(_Block123)
        MyBase.Shapes.Add(_Block124)
        MyBase.Shapes.Add(_Block125)
        MyBase.Shapes.Add(_Block126)
        MyBase.Shapes.Add(_Block127)
        MyBase.Shapes.Add(_Block128)
        MyBase.Shapes.Add(_Block129)
        MyBase.Shapes.Add(_Block130)
        ' Each link runs from an output port to an input port, and the calls are listed by source
        ' block number rather than by data flow. This first group builds S and fans it out. It
        ' goes to the Power blocks _Block021 and _Block033, and to _Block007, _Block031,
        ' _Block051, _Block075, _Block102, _Block118 and _Block109, which supply the S factor for
        ' damper-position degrees 0, 1, 2, 3, 4, 5 and 6 in that order.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block001.OutputPorts("Output"), _Block003.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block002.OutputPorts("Output"), _Block001.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block003.OutputPorts("Output"), _Block007.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block003.OutputPorts("Output"), _Block021.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block003.OutputPorts("Output"), _Block033.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block003.OutputPorts("Output"), _Block031.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block003.OutputPorts("Output"), _Block051.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block003.OutputPorts("Output"), _Block075.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block003.OutputPorts("Output"), _Block102.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block003.OutputPorts("Output"), _Block118.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block003.OutputPorts("Output"), _Block109.InputPorts("Input2"))
        ' _Block010 is the first adder: the constant term on Input1, then the S, S squared and S
        ' cubed terms on Input2 to Input4. Its output starts the chain 010, 018, 048, 076, 104,
        ' 111, 119. In that chain each adder receives the previous total on Input1 and adds one
        ' damper-position degree on Input2 to Input5.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block005.OutputPorts("Output"), _Block010.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block007.OutputPorts("Output"), _Block010.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block008.OutputPorts("Output"), _Block007.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block010.OutputPorts("Output"), _Block018.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block011.OutputPorts("Output"), _Block013.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block013.OutputPorts("Output"), _Block010.InputPorts("Input3"))
        ' _Block014's coefficient meets S cubed from _Block033 in _Block017, and that product is
        ' the fourth input of the first adder.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block014.OutputPorts("Output"), _Block017.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block016.OutputPorts("Output"), _Block023.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block017.OutputPorts("Output"), _Block010.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block018.OutputPorts("Output"), _Block048.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block020.OutputPorts("Output"), _Block027.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block021.OutputPorts("Output"), _Block013.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block021.OutputPorts("Output"), _Block037.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block021.OutputPorts("Output"), _Block056.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block021.OutputPorts("Output"), _Block083.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block021.OutputPorts("Output"), _Block106.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block021.OutputPorts("Output"), _Block122.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block021.OutputPorts("Output"), _Block114.InputPorts("Input2"))
        ' These links fill _Block018's Input2 to Input5 with the four first-degree terms;
        ' _Block023 is the one with no S factor.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block023.OutputPorts("Output"), _Block018.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block024.OutputPorts("Output"), _Block035.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block025.OutputPorts("Output"), _Block021.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block027.OutputPorts("Output"), _Block018.InputPorts("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block028.OutputPorts("Output"), _Block040.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block029.OutputPorts("Output"), _Block033.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block031.OutputPorts("Output"), _Block027.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block032.OutputPorts("Output"), _Block047.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block033.OutputPorts("Output"), _Block017.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block033.OutputPorts("Output"), _Block042.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block033.OutputPorts("Output"), _Block063.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block033.OutputPorts("Output"), _Block090.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block033.OutputPorts("Output"), _Block110.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block033.OutputPorts("Output"), _Block124.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block033.OutputPorts("Output"), _Block117.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block035.OutputPorts("Output"), _Block018.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block036.OutputPorts("Output"), _Block054.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block037.OutputPorts("Output"), _Block035.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block039.OutputPorts("Output"), _Block060.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block040.OutputPorts("Output"), _Block018.InputPorts("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block042.OutputPorts("Output"), _Block040.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block043.OutputPorts("Output"), _Block066.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block045.OutputPorts("Output"), _Block072.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block047.OutputPorts("Output"), _Block048.InputPorts("Input2"))
        ' _Block048, holding degrees 0 to 2, passes its total to Input1 of _Block076, which adds
        ' the third-degree group.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block048.OutputPorts("Output"), _Block076.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block049.OutputPorts("Output"), _Block080.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block051.OutputPorts("Output"), _Block048.InputPorts("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block052.OutputPorts("Output"), _Block086.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block054.OutputPorts("Output"), _Block051.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block055.OutputPorts("Output"), _Block094.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block056.OutputPorts("Output"), _Block048.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block058.OutputPorts("Output"), _Block047.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block058.OutputPorts("Output"), _Block054.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block058.OutputPorts("Output"), _Block060.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block058.OutputPorts("Output"), _Block066.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block059.OutputPorts("Output"), _Block100.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block060.OutputPorts("Output"), _Block056.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block062.OutputPorts("Output"), _Block058.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block063.OutputPorts("Output"), _Block048.InputPorts("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block064.OutputPorts("Output"), _Block105.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block066.OutputPorts("Output"), _Block063.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block067.OutputPorts("Output"), _Block107.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block069.OutputPorts("Output"), _Block072.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block069.OutputPorts("Output"), _Block080.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block069.OutputPorts("Output"), _Block086.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block069.OutputPorts("Output"), _Block094.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block070.OutputPorts("Output"), _Block112.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block072.OutputPorts("Output"), _Block076.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block073.OutputPorts("Output"), _Block069.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block074.OutputPorts("Output"), _Block116.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block075.OutputPorts("Output"), _Block076.InputPorts("Input3"))
        ' _Block076's total moves on to _Block104, which adds the fourth-degree group on Input2 to
        ' Input5.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block076.OutputPorts("Output"), _Block104.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block078.OutputPorts("Output"), _Block100.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block078.OutputPorts("Output"), _Block105.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block078.OutputPorts("Output"), _Block107.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block078.OutputPorts("Output"), _Block112.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block079.OutputPorts("Output"), _Block121.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block080.OutputPorts("Output"), _Block075.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block082.OutputPorts("Output"), _Block078.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block083.OutputPorts("Output"), _Block076.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block084.OutputPorts("Output"), _Block123.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block086.OutputPorts("Output"), _Block083.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block087.OutputPorts("Output"), _Block126.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block088.OutputPorts("Output"), _Block116.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block088.OutputPorts("Output"), _Block121.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block088.OutputPorts("Output"), _Block123.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block088.OutputPorts("Output"), _Block126.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block090.OutputPorts("Output"), _Block076.InputPorts("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block091.OutputPorts("Output"), _Block108.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block092.OutputPorts("Output"), _Block088.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block094.OutputPorts("Output"), _Block090.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block095.OutputPorts("Output"), _Block108.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block095.OutputPorts("Output"), _Block115.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block095.OutputPorts("Output"), _Block120.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block095.OutputPorts("Output"), _Block113.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block096.OutputPorts("Output"), _Block113.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block098.OutputPorts("Output"), _Block095.InputPorts("Exponent"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block099.OutputPorts("Output"), _Block115.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block100.OutputPorts("Output"), _Block104.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block102.OutputPorts("Output"), _Block104.InputPorts("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block103.OutputPorts("Output"), _Block120.InputPorts("Input1"))
        ' _Block104 hands its total to _Block111, which adds the sixth-degree group from
        ' _Block108, _Block109, _Block114 and _Block117. The fifth-degree group is added
        ' afterwards in _Block119; the order of the additions changes the sum only by rounding.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block104.OutputPorts("Output"), _Block111.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block105.OutputPorts("Output"), _Block102.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block106.OutputPorts("Output"), _Block104.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block107.OutputPorts("Output"), _Block106.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block108.OutputPorts("Output"), _Block111.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block109.OutputPorts("Output"), _Block111.InputPorts("Input3"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block110.OutputPorts("Output"), _Block104.InputPorts("Input5"))
        ' _Block111's total enters _Block119, which adds the fifth-degree terms from _Block116,
        ' _Block118, _Block122 and _Block124 to complete all 28 terms.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block111.OutputPorts("Output"), _Block119.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block112.OutputPorts("Output"), _Block110.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block113.OutputPorts("Output"), _Block109.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block114.OutputPorts("Output"), _Block111.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block115.OutputPorts("Output"), _Block114.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block116.OutputPorts("Output"), _Block119.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block117.OutputPorts("Output"), _Block111.InputPorts("Input5"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block118.OutputPorts("Output"), _Block119.InputPorts("Input3"))
        ' _Block119's output is the finished polynomial. It goes to the LessThan as Input1 and to
        ' the Multiplexer as Input0, so both stages see the same value.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block119.OutputPorts("Output"), _Block129.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block119.OutputPorts("Output"), _Block128.InputPorts("Input0"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block120.OutputPorts("Output"), _Block117.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block121.OutputPorts("Output"), _Block118.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block122.OutputPorts("Output"), _Block119.InputPorts("Input4"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block123.OutputPorts("Output"), _Block122.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block124.OutputPorts("Output"), _Block119.InputPorts("Input5"))
        ' The final Divide drives the composite's exported output, and this is the only link into
        ' that port in this method.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block125.OutputPorts("Output"), Me.OutputPorts("Airflow Calculation"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block126.OutputPorts("Output"), _Block124.InputPorts("Input1"))
        ' _Block125 gets the constant 2.11888 on Input2 and the selected value on Input1, so the
        ' output is the selected value divided by 2.11888. Swapping these two links would invert
        ' the result.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block127.OutputPorts("Output"), _Block125.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block128.OutputPorts("Output"), _Block125.InputPorts("Input1"))
        ' The LessThan result on Select chooses between Input0, the polynomial, and Input1, the
        ' _Block130 constant. The same constant is both the threshold and the alternative. So if a
        ' true comparison selects Input1, a polynomial below the constant is replaced by the
        ' constant, which then acts as a lower limit before the final division.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block129.OutputPorts("Output"), _Block128.InputPorts("Select"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block130.OutputPorts("Output"), _Block129.InputPorts("Input2"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(_Block130.OutputPorts("Output"), _Block128.InputPorts("Input1"))
        ' Velocity pressure has a single consumer, the numerator of _Block001. Every other block
        ' sees it only through S and the powers of S.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Velocity Pressure"), _Block001.InputPorts("Input1"))
        ' Damper position fans out to nine places. Four are the first-degree multiplies _Block023,
        ' _Block031, _Block037 and _Block042. The other five are the Power blocks that make its
        ' second through sixth powers.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), _Block023.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), _Block031.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), _Block037.InputPorts("Input1"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), _Block042.InputPorts("Input1"))
        ' The Power links are listed out of exponent order (2, 6, 5, 3, 4). The degree each Power
        ' block produces comes only from the constant linked to its Exponent port.
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), _Block058.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), _Block095.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), _Block088.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), _Block069.InputPorts("Input"))
        Distech.Gpl.Model.Shapes.Blocks.Block.CreateLink(Me.InputPorts("Damper Position"), _Block078.InputPorts("Input"))
    End Sub
End Class
