Imports Distech.Gpl.Model.Shapes.Blocks
Imports System.Drawing

Partial Public Class SACV16RDORIMP
    Inherits Distech.Gpl.Model.Shapes.Blocks.CompositeBlock

    ''' <summary>
    ''' Builds the airflow diagram of the SI twin, SACV16RDORSI, without its two unit
    ''' conversions: Velocity Pressure (in. w.c.) goes straight into the square root s, and the
    ''' floored sum of the 28 terms c·d^i·s^j, with i from 0 to 6 and j from 0 to 3, is the
    ''' airflow in CFM.
    ''' </summary>
    Public Sub CreateBlocks()
        ' The canvas is sized to hold every shape placed below. The lowest shape, Block1216 at y
        ' 1680 with height 12, ends at 1692. The rightmost, Block1214 at x 960 with width 96, ends
        ' at 1056. Both fit inside 1100 by 1700, so moving a block further down or right needs
        ' this size enlarged to match.
        Me.PageSize = New System.Drawing.Size(1100, 1700)

        ' Block1060 produces s, the square root of Velocity Pressure. It is the only shape fed by
        ' that input. Its output goes to seven Multiply blocks that form the j = 1 terms or
        ' multiply a d-only product by s. It also goes to two Power blocks that build s^2 and s^3,
        ' so every term with s reads this one value.
        Dim Block1060 As New Distech.Gpl.Model.Shapes.Blocks.SquareRoot()
        ' The bordered TextShapes numbered "1" to "28" only label the coefficient constants on the
        ' diagram and take no part in the calculation. Label k sits just above coefficient k,
        ' where k = 4·i + j + 1. For example, label "6" gives i = 1 and j = 1, and marks the
        ' -56.634 constant of the d·s term.
        Dim Block1062 As New Distech.Gpl.Model.Shapes.TextShape
        ' Each InternalConstantNumeric declared here either holds one of the 28 coefficients c(i,
        ' j) or an integer exponent for a Power block. Block1216 is the exception: it supplies the
        ' comparison value at the end of the chain.
        Dim Block1065 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1066 As New Distech.Gpl.Model.Shapes.TextShape
        ' Multiply blocks come in two roles. Some form a term directly as coefficient times power.
        ' Others are the second stage of a two-step product such as (c·d^i)·s^j. Which stage a
        ' block plays is set only by the links near the end of this method.
        Dim Block1053 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1054 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1058 As New Distech.Gpl.Model.Shapes.TextShape
        ' Block1102, Block1110, Block1157, Block1097, Block1190, Block1198 and Block1207 form a
        ' running sum, one Add per row i of the polynomial. Each passes its total into Input1 of
        ' the next and adds the four terms j = 0 to 3 of its own row on Inputs 2 to 5. Block1102
        ' is the first and instead takes all four row-0 terms on Inputs 1 to 4.
        Dim Block1102 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Block1122 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1123 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1098 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1099 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1100 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1107 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1109 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1110 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Block1111 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1112 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Block1116 and Block1114 raise s to the powers 2 and 3. Block1134, Block1101, Block1164,
        ' Block1174 and Block1181 raise Damper Position to the powers 2 through 6. Each Power
        ' block is computed once and shared by every term that needs that power, rather than being
        ' rebuilt per term.
        Dim Block1116 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Block1117 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1118 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1119 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1120 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1121 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1159 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1160 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1161 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1162 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1105 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1106 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1114 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Block1108 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1103 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1104 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1146 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1147 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1148 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1149 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1150 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1151 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1152 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1153 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1154 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1155 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1156 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1157 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Block1125 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1126 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1127 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1128 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1129 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1130 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1131 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1132 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1133 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1134 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Block1135 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1137 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1136 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1138 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1141 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1139 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1140 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1144 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1142 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1143 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1101 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Block1145 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1123C As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1094 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1124 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1095 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1096 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1097 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Block1163 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1164 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Block1165 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1166 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1167 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1168 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1169 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1170 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1171 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1172 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1173 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1174 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Block1175 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1176 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1177 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1178 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1179 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1180 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1181 As New Distech.Gpl.Model.Shapes.Blocks.Power()
        Dim Block1182 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1183 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1184 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1185 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        Dim Block1186 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1187 As New Distech.Gpl.Model.Shapes.TextShape
        Dim Block1188 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1189 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric
        ' Block1190 through Block1213 carry rows 4, 5 and 6. Block1190 sums row 4 and Block1198
        ' sums row 6. Block1207 sums row 5 and produces the full polynomial. The bare Multiply
        ' blocks here take their coefficients from constants declared earlier.
        Dim Block1190 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Block1191 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1192 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1193 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1194 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1196 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1197 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1198 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Block1199 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1200 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1201 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1203 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1204 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1205 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1206 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1207 As New Distech.Gpl.Model.Shapes.Blocks.Add()
        Dim Block1208 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1209 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1210 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1211 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1212 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        Dim Block1213 As New Distech.Gpl.Model.Shapes.Blocks.Multiply()
        ' Block1214, Block1215 and Block1216 act on the finished sum. The comparison in Block1215
        ' chooses, through the multiplexer, between that sum and the constant in Block1216, so the
        ' exported value is one of those two.
        Dim Block1214 As New Distech.Gpl.Model.Shapes.Blocks.Multiplexer()
        Dim Block1215 As New Distech.Gpl.Model.Shapes.Blocks.LessThan()
        Dim Block1216 As New Distech.Gpl.Model.Shapes.Blocks.InternalConstantNumeric

        ' The three names given to the exported ports here are the keys used later by
        ' Me.InputPorts.Item and Me.OutputPorts.Item when the links are made. Renaming a port here
        ' without changing those lookups would break the wiring. The Point values only place the
        ' port markers on the diagram.
        Me.CreateExportedInput("Velocity Pressure", PortType.Numeric, New Point(60, 12))

        Me.CreateExportedInput("Damper Position", PortType.Numeric, New Point(60, 36))

        ' The output marker sits at (996, 1380), near the multiplexer column, which is the only
        ' shape that drives it.
        Me.CreateExportedOutput("Airflow Calculation", PortType.Numeric, New Point(996, 1380))

        ' The layout follows the data flow from left to right. Coefficients sit at x 12 and
        ' exponent constants at x 132 to 156. Power blocks are at x 240 to 276, first- and
        ' second-stage multiplies at x 444 and x 600, and the Add chain at x 756 to 780. The
        ' multiplexer is at x 960. The layout has no effect on the computed value.
        Block1060.Bounds = New Rectangle(576, 84, 96, 48)

        ' Every label uses the same square bordered 16-point Arial box, 48 by 26. These settings
        ' are repeated for each of the 28 labels, so a style change must be made in each block.
        Block1062.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1062.Text = "1"
        Block1062.Alignment = HorizontalAlignment.Center
        Block1062.BorderVisible = True
        Block1062.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1062.Bounds = New Rectangle(12, 120, 48, 26)

        ' This is c(0,0), the constant term, added as is. As a worked case, with Damper Position 0
        ' and Velocity Pressure 1, s = 1 and only row 0 is nonzero: -1.945546 + 197.5773 -
        ' 352.0658 + 187.6837 = 31.249654. With both inputs 0, the sum is just -1.945546 before
        ' the final comparison.
        Block1065.SingleValue = -1.945546F
        Block1065.Bounds = New Rectangle(12, 144, 96, 12)

        Block1066.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1066.Text = "2"
        Block1066.Alignment = HorizontalAlignment.Center
        Block1066.BorderVisible = True
        Block1066.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1066.Bounds = New Rectangle(12, 156, 48, 26)

        Block1053.Bounds = New Rectangle(444, 168, 96, 60)

        ' This is c(0,1), multiplied by s alone in Block1053, since a first power needs no Power
        ' block.
        Block1054.SingleValue = 197.5773F
        Block1054.Bounds = New Rectangle(12, 180, 96, 12)

        Block1058.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1058.Text = "3"
        Block1058.Alignment = HorizontalAlignment.Center
        Block1058.BorderVisible = True
        Block1058.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1058.Bounds = New Rectangle(12, 192, 48, 26)

        ' The row-0 Add is 84 tall and takes four inputs. The five-input Adds further down are 96
        ' tall.
        Block1102.Bounds = New Rectangle(648, 204, 96, 84)

        ' c(0,2) is multiplied by s^2 from Block1116 in Block1098. c(0,3), 187.6837, is multiplied
        ' by s^3 from Block1114 in Block1109.
        Block1122.SingleValue = -352.0658F
        Block1122.Bounds = New Rectangle(12, 216, 96, 12)

        Block1123.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1123.Text = "4"
        Block1123.Alignment = HorizontalAlignment.Center
        Block1123.BorderVisible = True
        Block1123.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1123.Bounds = New Rectangle(12, 228, 48, 26)

        Block1098.Bounds = New Rectangle(444, 228, 96, 60)

        Block1099.SingleValue = 187.6837F
        Block1099.Bounds = New Rectangle(12, 252, 96, 12)

        Block1100.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1100.Text = "5"
        Block1100.Alignment = HorizontalAlignment.Center
        Block1100.BorderVisible = True
        Block1100.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1100.Bounds = New Rectangle(12, 264, 48, 26)

        ' This is c(1,0). Block1118 multiplies it directly by Damper Position, because d^1 needs
        ' no Power block. With row 1 summed alone at s = 1 and d = 1: 1.471466 - 56.634 + 99.75669
        ' - 48.54032 = -3.946164.
        Block1107.SingleValue = 1.471466F
        Block1107.Bounds = New Rectangle(12, 288, 96, 12)

        Block1109.Bounds = New Rectangle(444, 288, 96, 60)

        Block1110.Bounds = New Rectangle(780, 288, 96, 96)

        Block1111.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1111.Text = "6"
        Block1111.Alignment = HorizontalAlignment.Center
        Block1111.BorderVisible = True
        Block1111.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1111.Bounds = New Rectangle(12, 300, 48, 26)

        ' This is c(1,1). Row 1 builds d·s^j first in Block1105, Block1146 and Block1151, and
        ' multiplies by the coefficient second. This constant therefore enters Block1159 on Input2
        ' while the product enters on Input1. Multiplication order does not change the value
        ' beyond Single rounding.
        Block1112.SingleValue = -56.634F
        Block1112.Bounds = New Rectangle(12, 324, 96, 12)

        Block1116.Bounds = New Rectangle(252, 324, 108, 60)

        Block1117.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1117.Text = "7"
        Block1117.Alignment = HorizontalAlignment.Center
        Block1117.BorderVisible = True
        Block1117.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1117.Bounds = New Rectangle(12, 336, 48, 26)

        Block1118.Bounds = New Rectangle(444, 348, 96, 60)

        Block1119.SingleValue = 99.75669F
        Block1119.Bounds = New Rectangle(12, 360, 96, 12)

        ' This is the exponent 2 for Block1116, which turns s into s^2. All exponents in this
        ' diagram are whole-number Single constants wired into the Power blocks' Exponent ports.
        Block1120.SingleValue = 2.0F
        Block1120.Bounds = New Rectangle(132, 360, 96, 12)

        Block1121.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1121.Text = "8"
        Block1121.Alignment = HorizontalAlignment.Center
        Block1121.BorderVisible = True
        Block1121.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1121.Bounds = New Rectangle(12, 372, 48, 26)

        Block1159.Bounds = New Rectangle(600, 384, 96, 60)

        Block1160.SingleValue = -48.54032F
        Block1160.Bounds = New Rectangle(12, 396, 96, 12)

        ' This is the exponent 3 for Block1114, which produces s^3 for the j = 3 term of every
        ' row.
        Block1161.SingleValue = 3.0F
        Block1161.Bounds = New Rectangle(132, 396, 96, 12)

        Block1162.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1162.Text = "9"
        Block1162.Alignment = HorizontalAlignment.Center
        Block1162.BorderVisible = True
        Block1162.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1162.Bounds = New Rectangle(12, 408, 48, 26)

        Block1105.Bounds = New Rectangle(444, 408, 96, 60)

        ' This is c(2,0), multiplied by d^2 in Block1156. Rows 2 to 6 use the opposite order from
        ' row 1. The coefficient is first multiplied by d^i, as in Block1130, Block1137 and
        ' Block1144, and that product is then multiplied by s^j.
        Block1106.SingleValue = -0.1419777F
        Block1106.Bounds = New Rectangle(12, 432, 96, 12)

        Block1114.Bounds = New Rectangle(240, 432, 108, 60)

        Block1108.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1108.Text = "10"
        Block1108.Alignment = HorizontalAlignment.Center
        Block1108.BorderVisible = True
        Block1108.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1108.Bounds = New Rectangle(12, 444, 48, 26)

        Block1103.Bounds = New Rectangle(600, 444, 96, 60)

        Block1104.SingleValue = 4.975489F
        Block1104.Bounds = New Rectangle(12, 468, 96, 12)

        Block1146.Bounds = New Rectangle(444, 468, 96, 60)

        Block1147.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1147.Text = "11"
        Block1147.Alignment = HorizontalAlignment.Center
        Block1147.BorderVisible = True
        Block1147.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1147.Bounds = New Rectangle(12, 480, 48, 26)

        Block1148.SingleValue = -7.862051F
        Block1148.Bounds = New Rectangle(12, 504, 96, 12)

        Block1149.Bounds = New Rectangle(600, 504, 96, 60)

        Block1150.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1150.Text = "12"
        Block1150.Alignment = HorizontalAlignment.Center
        Block1150.BorderVisible = True
        Block1150.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1150.Bounds = New Rectangle(12, 516, 48, 26)

        Block1151.Bounds = New Rectangle(444, 528, 96, 60)

        Block1152.SingleValue = 3.633374F
        Block1152.Bounds = New Rectangle(12, 540, 96, 12)

        Block1153.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1153.Text = "13"
        Block1153.Alignment = HorizontalAlignment.Center
        Block1153.BorderVisible = True
        Block1153.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1153.Bounds = New Rectangle(12, 552, 48, 26)

        ' This is c(3,0), multiplied by d^3 from Block1101 in Block1094. Its three siblings,
        ' c(3,1) to c(3,3), pass through Block1166, Block1172 and Block1180 before their s factor
        ' is applied.
        Block1154.SingleValue = 0.004906503F
        Block1154.Bounds = New Rectangle(12, 576, 96, 12)

        Block1155.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1155.Text = "14"
        Block1155.Alignment = HorizontalAlignment.Center
        Block1155.BorderVisible = True
        Block1155.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1155.Bounds = New Rectangle(12, 588, 48, 26)

        Block1156.Bounds = New Rectangle(444, 600, 96, 60)

        Block1157.Bounds = New Rectangle(756, 600, 96, 96)

        Block1125.SingleValue = -0.1610846F
        Block1125.Bounds = New Rectangle(12, 612, 96, 12)

        Block1126.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1126.Text = "15"
        Block1126.Alignment = HorizontalAlignment.Center
        Block1126.BorderVisible = True
        Block1126.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1126.Bounds = New Rectangle(12, 624, 48, 26)

        Block1127.Bounds = New Rectangle(600, 624, 96, 60)

        Block1128.SingleValue = 0.255065F
        Block1128.Bounds = New Rectangle(12, 648, 96, 12)

        Block1129.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1129.Text = "16"
        Block1129.Alignment = HorizontalAlignment.Center
        Block1129.BorderVisible = True
        Block1129.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1129.Bounds = New Rectangle(12, 660, 48, 26)

        Block1130.Bounds = New Rectangle(444, 660, 96, 60)

        Block1131.SingleValue = -0.1098364F
        Block1131.Bounds = New Rectangle(12, 684, 96, 12)

        Block1132.Bounds = New Rectangle(600, 684, 96, 60)

        Block1133.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1133.Text = "17"
        Block1133.Alignment = HorizontalAlignment.Center
        Block1133.BorderVisible = True
        Block1133.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1133.Bounds = New Rectangle(12, 696, 48, 26)

        Block1134.Bounds = New Rectangle(252, 696, 108, 60)

        ' This is c(4,0), paired with d^4 from Block1164 in Block1186. The coefficients shrink as
        ' i grows to offset the growth of d^i.
        Block1135.SingleValue = -7.23711E-05F
        Block1135.Bounds = New Rectangle(12, 720, 96, 12)

        Block1137.Bounds = New Rectangle(444, 720, 96, 60)

        Block1136.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1136.Text = "18"
        Block1136.Alignment = HorizontalAlignment.Center
        Block1136.BorderVisible = True
        Block1136.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1136.Bounds = New Rectangle(12, 732, 48, 26)

        ' This is the exponent 2 for Block1134, which computes d^2 for all four row-2 terms.
        Block1138.SingleValue = 2.0F
        Block1138.Bounds = New Rectangle(132, 732, 96, 12)

        Block1141.Bounds = New Rectangle(600, 744, 96, 60)

        Block1139.SingleValue = 0.002572112F
        Block1139.Bounds = New Rectangle(12, 756, 96, 12)

        Block1140.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1140.Text = "19"
        Block1140.Alignment = HorizontalAlignment.Center
        Block1140.BorderVisible = True
        Block1140.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1140.Bounds = New Rectangle(12, 768, 48, 26)

        Block1144.Bounds = New Rectangle(444, 780, 96, 60)

        Block1142.SingleValue = -0.00389312F
        Block1142.Bounds = New Rectangle(12, 792, 96, 12)

        Block1143.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1143.Text = "20"
        Block1143.Alignment = HorizontalAlignment.Center
        Block1143.BorderVisible = True
        Block1143.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1143.Bounds = New Rectangle(12, 804, 48, 26)

        Block1101.Bounds = New Rectangle(264, 816, 108, 60)

        Block1145.SingleValue = 0.001516307F
        Block1145.Bounds = New Rectangle(12, 828, 96, 12)

        Block1123C.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1123C.Text = "21"
        Block1123C.Alignment = HorizontalAlignment.Center
        Block1123C.BorderVisible = True
        Block1123C.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1123C.Bounds = New Rectangle(12, 840, 48, 26)

        Block1094.Bounds = New Rectangle(444, 840, 96, 60)

        ' This is the exponent 3 for Block1101, which is placed at x 144 beside the d^3 Power
        ' block it feeds.
        Block1124.SingleValue = 3.0F
        Block1124.Bounds = New Rectangle(144, 852, 96, 12)

        ' This is c(5,0), which multiplies d^5 from Block1174 in Block1204. It is added into
        ' Block1207, the last Add in the chain, rather than into the row-5 position before row 6.
        Block1095.SingleValue = 4.433063E-07F
        Block1095.Bounds = New Rectangle(12, 864, 96, 12)

        Block1096.Bounds = New Rectangle(600, 864, 96, 60)

        Block1097.Bounds = New Rectangle(756, 864, 96, 96)

        Block1163.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1163.Text = "22"
        Block1163.Alignment = HorizontalAlignment.Center
        Block1163.BorderVisible = True
        Block1163.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1163.Bounds = New Rectangle(12, 876, 48, 26)

        Block1164.Bounds = New Rectangle(264, 876, 108, 60)

        Block1165.SingleValue = -1.837071E-05F
        Block1165.Bounds = New Rectangle(12, 900, 96, 12)

        Block1166.Bounds = New Rectangle(444, 900, 96, 60)

        Block1167.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1167.Text = "23"
        Block1167.Alignment = HorizontalAlignment.Center
        Block1167.BorderVisible = True
        Block1167.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1167.Bounds = New Rectangle(12, 912, 48, 26)

        ' This is the exponent 4 for Block1164, so d^4 is computed once and shared by Block1186,
        ' Block1191, Block1193 and Block1199.
        Block1168.SingleValue = 4.0F
        Block1168.Bounds = New Rectangle(156, 912, 96, 12)

        Block1169.Bounds = New Rectangle(600, 924, 96, 60)

        Block1170.SingleValue = 2.744161E-05F
        Block1170.Bounds = New Rectangle(12, 936, 96, 12)

        Block1171.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1171.Text = "24"
        Block1171.Alignment = HorizontalAlignment.Center
        Block1171.BorderVisible = True
        Block1171.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1171.Bounds = New Rectangle(12, 948, 48, 26)

        Block1172.Bounds = New Rectangle(444, 960, 96, 60)

        Block1173.SingleValue = -9.198996E-06F
        Block1173.Bounds = New Rectangle(12, 972, 96, 12)

        Block1174.Bounds = New Rectangle(276, 972, 108, 60)

        Block1175.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1175.Text = "25"
        Block1175.Alignment = HorizontalAlignment.Center
        Block1175.BorderVisible = True
        Block1175.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1175.Bounds = New Rectangle(12, 984, 48, 26)

        Block1176.Bounds = New Rectangle(600, 984, 96, 60)

        ' This is c(6,0), the smallest coefficient, used with d^6 in Block1194. As a worked
        ' number, at d = 10 the power is 1,000,000, so this term adds about -0.00079. Because
        ' Single keeps about seven significant digits, the tiny coefficients still carry their
        ' full precision.
        Block1177.SingleValue = -7.89646E-10F
        Block1177.Bounds = New Rectangle(12, 1008, 96, 12)

        ' This is the exponent 5 for Block1174, whose output feeds the four row-5 first-stage
        ' multiplies Block1204, Block1209, Block1211 and Block1213.
        Block1178.SingleValue = 5.0F
        Block1178.Bounds = New Rectangle(156, 1008, 96, 12)

        Block1179.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1179.Text = "26"
        Block1179.Alignment = HorizontalAlignment.Center
        Block1179.BorderVisible = True
        Block1179.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1179.Bounds = New Rectangle(12, 1020, 48, 26)

        Block1180.Bounds = New Rectangle(444, 1020, 96, 60)

        Block1181.Bounds = New Rectangle(276, 1032, 108, 60)

        Block1182.SingleValue = 4.598353E-08F
        Block1182.Bounds = New Rectangle(12, 1044, 96, 12)

        Block1183.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1183.Text = "27"
        Block1183.Alignment = HorizontalAlignment.Center
        Block1183.BorderVisible = True
        Block1183.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1183.Bounds = New Rectangle(12, 1056, 48, 26)

        ' This is the exponent 6 for Block1181, which provides d^6 to Block1194, Block1203,
        ' Block1208 and Block1200.
        Block1184.SingleValue = 6.0F
        Block1184.Bounds = New Rectangle(156, 1068, 96, 12)

        Block1185.SingleValue = -7.115445E-08F
        Block1185.Bounds = New Rectangle(12, 1080, 96, 12)

        Block1186.Bounds = New Rectangle(444, 1080, 96, 60)

        Block1187.CornerStyle = Distech.Gpl.Model.Shapes.CornerStyle.Square
        Block1187.Text = "28"
        Block1187.Alignment = HorizontalAlignment.Center
        Block1187.BorderVisible = True
        Block1187.Font = New Font("Arial", 16, FontStyle.Regular)
        Block1187.Bounds = New Rectangle(12, 1092, 48, 26)

        Block1188.Bounds = New Rectangle(600, 1104, 96, 60)

        Block1189.SingleValue = 1.842297E-08F
        Block1189.Bounds = New Rectangle(12, 1116, 96, 12)

        ' Block1190 adds row 4 to the running total from rows 0 to 3 in Block1097.
        Block1190.Bounds = New Rectangle(780, 1128, 96, 96)

        Block1191.Bounds = New Rectangle(444, 1140, 96, 60)

        Block1192.Bounds = New Rectangle(600, 1164, 96, 60)

        Block1193.Bounds = New Rectangle(444, 1200, 96, 60)

        Block1194.Bounds = New Rectangle(36, 1212, 96, 60)

        Block1196.Bounds = New Rectangle(192, 1224, 96, 60)

        Block1197.Bounds = New Rectangle(600, 1224, 96, 60)

        ' Block1198 adds row 6 before Block1207 adds row 5. The full set of 28 terms is the same
        ' either way, and only the Single rounding of the partial sums depends on this order.
        Block1198.Bounds = New Rectangle(780, 1236, 96, 96)

        Block1199.Bounds = New Rectangle(444, 1260, 96, 60)

        Block1200.Bounds = New Rectangle(36, 1272, 96, 60)

        Block1201.Bounds = New Rectangle(192, 1284, 96, 60)

        Block1203.Bounds = New Rectangle(36, 1332, 96, 60)

        Block1204.Bounds = New Rectangle(444, 1332, 96, 60)

        Block1205.Bounds = New Rectangle(192, 1344, 96, 60)

        Block1206.Bounds = New Rectangle(600, 1344, 96, 60)

        ' Block1207 produces the complete polynomial, here called P. P goes to both the comparison
        ' and the multiplexer, so any new term must be added before this point to reach the
        ' output.
        Block1207.Bounds = New Rectangle(780, 1344, 96, 96)

        Block1208.Bounds = New Rectangle(36, 1392, 96, 60)

        Block1209.Bounds = New Rectangle(444, 1392, 96, 60)

        Block1210.Bounds = New Rectangle(600, 1404, 96, 60)

        Block1211.Bounds = New Rectangle(444, 1452, 96, 60)

        Block1212.Bounds = New Rectangle(600, 1464, 96, 60)

        Block1213.Bounds = New Rectangle(444, 1512, 96, 60)

        ' Block1214 chooses between P on Input0 and the Block1216 constant on Input1, based on
        ' Select.
        Block1214.Bounds = New Rectangle(960, 1524, 96, 72)

        ' Block1215 compares P on Input1 against the Block1216 constant on Input2, and its result
        ' drives the multiplexer's Select. If a true result selects Input1, the output becomes the
        ' constant whenever P falls below it. That makes the output the larger of P and the
        ' constant.
        Block1215.Bounds = New Rectangle(816, 1596, 120, 60)

        ' No SingleValue is assigned to Block1216, so the bound it provides is whatever value an
        ' InternalConstantNumeric holds when created. Since the same block feeds both the
        ' comparison and the multiplexer, one assignment here would change both together.
        Block1216.Bounds = New Rectangle(636, 1680, 96, 12)

        ' Every shape, labels included, is added to Me.Shapes before any link is made. The links
        ' below then connect ports of blocks that already belong to this composite.
        Me.Shapes.Add(Block1060)
        Me.Shapes.Add(Block1062)
        Me.Shapes.Add(Block1065)
        Me.Shapes.Add(Block1066)
        Me.Shapes.Add(Block1053)
        Me.Shapes.Add(Block1054)
        Me.Shapes.Add(Block1058)
        Me.Shapes.Add(Block1102)
        Me.Shapes.Add(Block1122)
        Me.Shapes.Add(Block1123)
        Me.Shapes.Add(Block1098)
        Me.Shapes.Add(Block1099)
        Me.Shapes.Add(Block1100)
        Me.Shapes.Add(Block1107)
        Me.Shapes.Add(Block1109)
        Me.Shapes.Add(Block1110)
        Me.Shapes.Add(Block1111)
        Me.Shapes.Add(Block1112)
        Me.Shapes.Add(Block1116)
        Me.Shapes.Add(Block1117)
        Me.Shapes.Add(Block1118)
        Me.Shapes.Add(Block1119)
        Me.Shapes.Add(Block1120)
        Me.Shapes.Add(Block1121)
        Me.Shapes.Add(Block1159)
        Me.Shapes.Add(Block1160)
        Me.Shapes.Add(Block1161)
        Me.Shapes.Add(Block1162)
        Me.Shapes.Add(Block1105)
        Me.Shapes.Add(Block1106)
        Me.Shapes.Add(Block1114)
        Me.Shapes.Add(Block1108)
        Me.Shapes.Add(Block1103)
        Me.Shapes.Add(Block1104)
        Me.Shapes.Add(Block1146)
        Me.Shapes.Add(Block1147)
        Me.Shapes.Add(Block1148)
        Me.Shapes.Add(Block1149)
        Me.Shapes.Add(Block1150)
        Me.Shapes.Add(Block1151)
        Me.Shapes.Add(Block1152)
        Me.Shapes.Add(Block1153)
        Me.Shapes.Add(Block1154)
        Me.Shapes.Add(Block1155)
        Me.Shapes.Add(Block1156)
        Me.Shapes.Add(Block1157)
        Me.Shapes.Add(Block1125)
        Me.Shapes.Add(Block1126)
        Me.Shapes.Add(Block1127)
        Me.Shapes.Add(Block1128)
        Me.Shapes.Add(Block1129)
        Me.Shapes.Add(Block1130)
        Me.Shapes.Add(Block1131)
        Me.Shapes.Add(Block1132)
        Me.Shapes.Add(Block1133)
        Me.Shapes.Add(Block1134)
        Me.Shapes.Add(Block1135)
        Me.Shapes.Add(Block1137)
        Me.Shapes.Add(Block1136)
        Me.Shapes.Add(Block1138)
        Me.Shapes.Add(Block1141)
        Me.Shapes.Add(Block1139)
        Me.Shapes.Add(Block1140)
        Me.Shapes.Add(Block1144)
        Me.Shapes.Add(Block1142)
        Me.Shapes.Add(Block1143)
        Me.Shapes.Add(Block1101)
        Me.Shapes.Add(Block1145)
        Me.Shapes.Add(Block1123C)
        Me.Shapes.Add(Block1094)
        Me.Shapes.Add(Block1124)
        Me.Shapes.Add(Block1095)
        Me.Shapes.Add(Block1096)
        Me.Shapes.Add(Block1097)
        Me.Shapes.Add(Block1163)
        Me.Shapes.Add(Block1164)
        Me.Shapes.Add(Block1165)
        Me.Shapes.Add(Block1166)
        Me.Shapes.Add(Block1167)
        Me.Shapes.Add(Block1168)
        Me.Shapes.Add(Block1169)
        Me.Shapes.Add(Block1170)
        Me.Shapes.Add(Block1171)
        Me.Shapes.Add(Block1172)
        Me.Shapes.Add(Block1173)
        Me.Shapes.Add(Block1174)
        Me.Shapes.Add(Block1175)
        Me.Shapes.Add(Block1176)
        Me.Shapes.Add(Block1177)
        Me.Shapes.Add(Block1178)
        Me.Shapes.Add(Block1179)
        Me.Shapes.Add(Block1180)
        Me.Shapes.Add(Block1181)
        Me.Shapes.Add(Block1182)
        Me.Shapes.Add(Block1183)
        Me.Shapes.Add(Block1184)
        Me.Shapes.Add(Block1185)
        Me.Shapes.Add(Block1186)
        Me.Shapes.Add(Block1187)
        Me.Shapes.Add(Block1188)
        Me.Shapes.Add(Block1189)
        Me.Shapes.Add(Block1190)
        Me.Shapes.Add(Block1191)
        Me.Shapes.Add(Block1192)
        Me.Shapes.Add(Block1193)
        Me.Shapes.Add(Block1194)
        Me.Shapes.Add(Block1196)
        Me.Shapes.Add(Block1197)
        Me.Shapes.Add(Block1198)
        Me.Shapes.Add(Block1199)
        Me.Shapes.Add(Block1200)
        Me.Shapes.Add(Block1201)
        Me.Shapes.Add(Block1203)
        Me.Shapes.Add(Block1204)
        Me.Shapes.Add(Block1205)
        Me.Shapes.Add(Block1206)
        Me.Shapes.Add(Block1207)
        Me.Shapes.Add(Block1208)
        Me.Shapes.Add(Block1209)
        Me.Shapes.Add(Block1210)
        Me.Shapes.Add(Block1211)
        Me.Shapes.Add(Block1212)
        Me.Shapes.Add(Block1213)
        Me.Shapes.Add(Block1214)
        Me.Shapes.Add(Block1215)
        Me.Shapes.Add(Block1216)

        ' These links fan s out to every term that needs it. Six Multiply blocks take s on Input2
        ' as the j = 1 factor: Block1053, Block1105, Block1127, Block1096, Block1188 and
        ' Block1206. Block1196 receives it the same way for row 6. Block1116 and Block1114 take s
        ' as the base of s^2 and s^3.
        Block.CreateLink(Block1060.OutputPorts.Item("Output"), Block1053.InputPorts.Item("Input2"))
        Block.CreateLink(Block1060.OutputPorts.Item("Output"), Block1116.InputPorts.Item("Input"))
        Block.CreateLink(Block1060.OutputPorts.Item("Output"), Block1114.InputPorts.Item("Input"))
        Block.CreateLink(Block1060.OutputPorts.Item("Output"), Block1105.InputPorts.Item("Input2"))
        Block.CreateLink(Block1060.OutputPorts.Item("Output"), Block1127.InputPorts.Item("Input2"))
        Block.CreateLink(Block1060.OutputPorts.Item("Output"), Block1096.InputPorts.Item("Input2"))
        Block.CreateLink(Block1060.OutputPorts.Item("Output"), Block1188.InputPorts.Item("Input2"))
        Block.CreateLink(Block1060.OutputPorts.Item("Output"), Block1206.InputPorts.Item("Input2"))
        Block.CreateLink(Block1060.OutputPorts.Item("Output"), Block1196.InputPorts.Item("Input2"))
        ' These links assemble row 0. c(0,0) goes straight into Block1102, and the three products
        ' c(0,j)·s^j fill Inputs 2 to 4.
        Block.CreateLink(Block1065.OutputPorts.Item("Output"), Block1102.InputPorts.Item("Input1"))
        Block.CreateLink(Block1053.OutputPorts.Item("Output"), Block1102.InputPorts.Item("Input2"))
        Block.CreateLink(Block1054.OutputPorts.Item("Output"), Block1053.InputPorts.Item("Input1"))
        ' This link starts the running sum: the row-0 total feeds Input1 of the row-1 Add. Similar
        ' links further down chain Block1110, Block1157, Block1097, Block1190 and Block1198 into
        ' the Input1 of the following Add.
        Block.CreateLink(Block1102.OutputPorts.Item("Output"), Block1110.InputPorts.Item("Input1"))
        Block.CreateLink(Block1122.OutputPorts.Item("Output"), Block1098.InputPorts.Item("Input1"))
        Block.CreateLink(Block1098.OutputPorts.Item("Output"), Block1102.InputPorts.Item("Input3"))
        Block.CreateLink(Block1099.OutputPorts.Item("Output"), Block1109.InputPorts.Item("Input1"))
        Block.CreateLink(Block1107.OutputPorts.Item("Output"), Block1118.InputPorts.Item("Input2"))
        Block.CreateLink(Block1109.OutputPorts.Item("Output"), Block1102.InputPorts.Item("Input4"))
        Block.CreateLink(Block1110.OutputPorts.Item("Output"), Block1157.InputPorts.Item("Input1"))
        Block.CreateLink(Block1112.OutputPorts.Item("Output"), Block1159.InputPorts.Item("Input2"))
        Block.CreateLink(Block1116.OutputPorts.Item("Output"), Block1098.InputPorts.Item("Input2"))
        Block.CreateLink(Block1116.OutputPorts.Item("Output"), Block1146.InputPorts.Item("Input2"))
        Block.CreateLink(Block1116.OutputPorts.Item("Output"), Block1132.InputPorts.Item("Input2"))
        Block.CreateLink(Block1116.OutputPorts.Item("Output"), Block1169.InputPorts.Item("Input2"))
        Block.CreateLink(Block1116.OutputPorts.Item("Output"), Block1192.InputPorts.Item("Input2"))
        Block.CreateLink(Block1116.OutputPorts.Item("Output"), Block1210.InputPorts.Item("Input2"))
        Block.CreateLink(Block1116.OutputPorts.Item("Output"), Block1201.InputPorts.Item("Input2"))
        Block.CreateLink(Block1118.OutputPorts.Item("Output"), Block1110.InputPorts.Item("Input2"))
        Block.CreateLink(Block1119.OutputPorts.Item("Output"), Block1103.InputPorts.Item("Input2"))
        ' Exponent constants are wired into the Exponent port, while the base arrives on the Power
        ' block's Input port. Swapping the two would compute 2^s instead of s^2.
        Block.CreateLink(Block1120.OutputPorts.Item("Output"), Block1116.InputPorts.Item("Exponent"))
        Block.CreateLink(Block1159.OutputPorts.Item("Output"), Block1110.InputPorts.Item("Input3"))
        Block.CreateLink(Block1160.OutputPorts.Item("Output"), Block1149.InputPorts.Item("Input2"))
        Block.CreateLink(Block1161.OutputPorts.Item("Output"), Block1114.InputPorts.Item("Exponent"))
        ' This first-stage product d·s is then multiplied by c(1,1) in Block1159. The rest of row
        ' 1 follows the same pattern with s^2 in Block1146 and s^3 in Block1151.
        Block.CreateLink(Block1105.OutputPorts.Item("Output"), Block1159.InputPorts.Item("Input1"))
        Block.CreateLink(Block1106.OutputPorts.Item("Output"), Block1156.InputPorts.Item("Input1"))
        Block.CreateLink(Block1114.OutputPorts.Item("Output"), Block1109.InputPorts.Item("Input2"))
        ' s^3 from Block1114 goes to the j = 3 product of every row. These are Block1109,
        ' Block1151, Block1141, Block1176, Block1197, Block1212 and Block1205, one per row i from
        ' 0 to 6.
        Block.CreateLink(Block1114.OutputPorts.Item("Output"), Block1151.InputPorts.Item("Input2"))
        Block.CreateLink(Block1114.OutputPorts.Item("Output"), Block1141.InputPorts.Item("Input2"))
        Block.CreateLink(Block1114.OutputPorts.Item("Output"), Block1176.InputPorts.Item("Input2"))
        Block.CreateLink(Block1114.OutputPorts.Item("Output"), Block1197.InputPorts.Item("Input2"))
        Block.CreateLink(Block1114.OutputPorts.Item("Output"), Block1212.InputPorts.Item("Input2"))
        Block.CreateLink(Block1114.OutputPorts.Item("Output"), Block1205.InputPorts.Item("Input2"))
        Block.CreateLink(Block1103.OutputPorts.Item("Output"), Block1110.InputPorts.Item("Input4"))
        Block.CreateLink(Block1104.OutputPorts.Item("Output"), Block1130.InputPorts.Item("Input1"))
        Block.CreateLink(Block1146.OutputPorts.Item("Output"), Block1103.InputPorts.Item("Input1"))
        Block.CreateLink(Block1148.OutputPorts.Item("Output"), Block1137.InputPorts.Item("Input1"))
        Block.CreateLink(Block1149.OutputPorts.Item("Output"), Block1110.InputPorts.Item("Input5"))
        Block.CreateLink(Block1151.OutputPorts.Item("Output"), Block1149.InputPorts.Item("Input1"))
        Block.CreateLink(Block1152.OutputPorts.Item("Output"), Block1144.InputPorts.Item("Input1"))
        Block.CreateLink(Block1154.OutputPorts.Item("Output"), Block1094.InputPorts.Item("Input1"))
        Block.CreateLink(Block1156.OutputPorts.Item("Output"), Block1157.InputPorts.Item("Input2"))
        Block.CreateLink(Block1157.OutputPorts.Item("Output"), Block1097.InputPorts.Item("Input1"))
        Block.CreateLink(Block1125.OutputPorts.Item("Output"), Block1166.InputPorts.Item("Input1"))
        Block.CreateLink(Block1127.OutputPorts.Item("Output"), Block1157.InputPorts.Item("Input3"))
        Block.CreateLink(Block1128.OutputPorts.Item("Output"), Block1172.InputPorts.Item("Input1"))
        Block.CreateLink(Block1130.OutputPorts.Item("Output"), Block1127.InputPorts.Item("Input1"))
        Block.CreateLink(Block1131.OutputPorts.Item("Output"), Block1180.InputPorts.Item("Input1"))
        Block.CreateLink(Block1132.OutputPorts.Item("Output"), Block1157.InputPorts.Item("Input4"))
        ' d^2 from Block1134 feeds all four row-2 terms. These are Block1156 directly, and
        ' Block1130, Block1137 and Block1144, which are later multiplied by s, s^2 and s^3.
        Block.CreateLink(Block1134.OutputPorts.Item("Output"), Block1156.InputPorts.Item("Input2"))
        Block.CreateLink(Block1134.OutputPorts.Item("Output"), Block1130.InputPorts.Item("Input2"))
        Block.CreateLink(Block1134.OutputPorts.Item("Output"), Block1137.InputPorts.Item("Input2"))
        Block.CreateLink(Block1134.OutputPorts.Item("Output"), Block1144.InputPorts.Item("Input2"))
        Block.CreateLink(Block1135.OutputPorts.Item("Output"), Block1186.InputPorts.Item("Input1"))
        Block.CreateLink(Block1137.OutputPorts.Item("Output"), Block1132.InputPorts.Item("Input1"))
        Block.CreateLink(Block1138.OutputPorts.Item("Output"), Block1134.InputPorts.Item("Exponent"))
        Block.CreateLink(Block1141.OutputPorts.Item("Output"), Block1157.InputPorts.Item("Input5"))
        Block.CreateLink(Block1139.OutputPorts.Item("Output"), Block1191.InputPorts.Item("Input1"))
        Block.CreateLink(Block1144.OutputPorts.Item("Output"), Block1141.InputPorts.Item("Input1"))
        Block.CreateLink(Block1142.OutputPorts.Item("Output"), Block1193.InputPorts.Item("Input1"))
        ' d^3 from Block1101 goes to Block1094 for the j = 0 term, and to Block1166, Block1172 and
        ' Block1180 for the terms that are later scaled by s, s^2 and s^3.
        Block.CreateLink(Block1101.OutputPorts.Item("Output"), Block1094.InputPorts.Item("Input2"))
        Block.CreateLink(Block1101.OutputPorts.Item("Output"), Block1166.InputPorts.Item("Input2"))
        Block.CreateLink(Block1101.OutputPorts.Item("Output"), Block1172.InputPorts.Item("Input2"))
        Block.CreateLink(Block1101.OutputPorts.Item("Output"), Block1180.InputPorts.Item("Input2"))
        Block.CreateLink(Block1145.OutputPorts.Item("Output"), Block1199.InputPorts.Item("Input1"))
        Block.CreateLink(Block1094.OutputPorts.Item("Output"), Block1097.InputPorts.Item("Input2"))
        Block.CreateLink(Block1124.OutputPorts.Item("Output"), Block1101.InputPorts.Item("Exponent"))
        Block.CreateLink(Block1095.OutputPorts.Item("Output"), Block1204.InputPorts.Item("Input1"))
        Block.CreateLink(Block1096.OutputPorts.Item("Output"), Block1097.InputPorts.Item("Input3"))
        Block.CreateLink(Block1097.OutputPorts.Item("Output"), Block1190.InputPorts.Item("Input1"))
        ' d^4 from Block1164 feeds row 4 in the same pattern: Block1186 for j = 0, then Block1191,
        ' Block1193 and Block1199, whose products pass through Block1188, Block1192 and Block1197.
        Block.CreateLink(Block1164.OutputPorts.Item("Output"), Block1186.InputPorts.Item("Input2"))
        Block.CreateLink(Block1164.OutputPorts.Item("Output"), Block1191.InputPorts.Item("Input2"))
        Block.CreateLink(Block1164.OutputPorts.Item("Output"), Block1193.InputPorts.Item("Input2"))
        Block.CreateLink(Block1164.OutputPorts.Item("Output"), Block1199.InputPorts.Item("Input2"))
        Block.CreateLink(Block1165.OutputPorts.Item("Output"), Block1209.InputPorts.Item("Input1"))
        Block.CreateLink(Block1166.OutputPorts.Item("Output"), Block1096.InputPorts.Item("Input1"))
        Block.CreateLink(Block1168.OutputPorts.Item("Output"), Block1164.InputPorts.Item("Exponent"))
        Block.CreateLink(Block1169.OutputPorts.Item("Output"), Block1097.InputPorts.Item("Input4"))
        Block.CreateLink(Block1170.OutputPorts.Item("Output"), Block1211.InputPorts.Item("Input1"))
        Block.CreateLink(Block1172.OutputPorts.Item("Output"), Block1169.InputPorts.Item("Input1"))
        Block.CreateLink(Block1173.OutputPorts.Item("Output"), Block1213.InputPorts.Item("Input1"))
        ' d^5 from Block1174 feeds row 5. Block1204 forms j = 0, and Block1209, Block1211 and
        ' Block1213 are scaled by s, s^2 and s^3 in Block1206, Block1210 and Block1212.
        Block.CreateLink(Block1174.OutputPorts.Item("Output"), Block1204.InputPorts.Item("Input2"))
        Block.CreateLink(Block1174.OutputPorts.Item("Output"), Block1209.InputPorts.Item("Input2"))
        Block.CreateLink(Block1174.OutputPorts.Item("Output"), Block1211.InputPorts.Item("Input2"))
        Block.CreateLink(Block1174.OutputPorts.Item("Output"), Block1213.InputPorts.Item("Input2"))
        Block.CreateLink(Block1176.OutputPorts.Item("Output"), Block1097.InputPorts.Item("Input5"))
        Block.CreateLink(Block1177.OutputPorts.Item("Output"), Block1194.InputPorts.Item("Input1"))
        Block.CreateLink(Block1178.OutputPorts.Item("Output"), Block1174.InputPorts.Item("Exponent"))
        Block.CreateLink(Block1180.OutputPorts.Item("Output"), Block1176.InputPorts.Item("Input1"))
        ' d^6 from Block1181 feeds row 6. Block1194 forms j = 0, and Block1200, Block1203 and
        ' Block1208 continue into Block1196, Block1201 and Block1205 for the s, s^2 and s^3
        ' factors.
        Block.CreateLink(Block1181.OutputPorts.Item("Output"), Block1194.InputPorts.Item("Input2"))
        Block.CreateLink(Block1181.OutputPorts.Item("Output"), Block1203.InputPorts.Item("Input2"))
        Block.CreateLink(Block1181.OutputPorts.Item("Output"), Block1208.InputPorts.Item("Input2"))
        Block.CreateLink(Block1181.OutputPorts.Item("Output"), Block1200.InputPorts.Item("Input2"))
        Block.CreateLink(Block1182.OutputPorts.Item("Output"), Block1200.InputPorts.Item("Input1"))
        Block.CreateLink(Block1184.OutputPorts.Item("Output"), Block1181.InputPorts.Item("Exponent"))
        Block.CreateLink(Block1185.OutputPorts.Item("Output"), Block1203.InputPorts.Item("Input1"))
        Block.CreateLink(Block1186.OutputPorts.Item("Output"), Block1190.InputPorts.Item("Input2"))
        Block.CreateLink(Block1188.OutputPorts.Item("Output"), Block1190.InputPorts.Item("Input3"))
        Block.CreateLink(Block1189.OutputPorts.Item("Output"), Block1208.InputPorts.Item("Input1"))
        Block.CreateLink(Block1190.OutputPorts.Item("Output"), Block1198.InputPorts.Item("Input1"))
        Block.CreateLink(Block1191.OutputPorts.Item("Output"), Block1188.InputPorts.Item("Input1"))
        Block.CreateLink(Block1192.OutputPorts.Item("Output"), Block1190.InputPorts.Item("Input4"))
        Block.CreateLink(Block1193.OutputPorts.Item("Output"), Block1192.InputPorts.Item("Input1"))
        Block.CreateLink(Block1194.OutputPorts.Item("Output"), Block1198.InputPorts.Item("Input2"))
        Block.CreateLink(Block1196.OutputPorts.Item("Output"), Block1198.InputPorts.Item("Input3"))
        Block.CreateLink(Block1197.OutputPorts.Item("Output"), Block1190.InputPorts.Item("Input5"))
        ' The total of rows 0 to 4 plus row 6 enters Block1207 on Input1. Block1207 adds the four
        ' row-5 terms on Inputs 2 to 5 to finish P.
        Block.CreateLink(Block1198.OutputPorts.Item("Output"), Block1207.InputPorts.Item("Input1"))
        Block.CreateLink(Block1199.OutputPorts.Item("Output"), Block1197.InputPorts.Item("Input1"))
        Block.CreateLink(Block1200.OutputPorts.Item("Output"), Block1196.InputPorts.Item("Input1"))
        Block.CreateLink(Block1201.OutputPorts.Item("Output"), Block1198.InputPorts.Item("Input4"))
        Block.CreateLink(Block1203.OutputPorts.Item("Output"), Block1201.InputPorts.Item("Input1"))
        Block.CreateLink(Block1204.OutputPorts.Item("Output"), Block1207.InputPorts.Item("Input2"))
        Block.CreateLink(Block1205.OutputPorts.Item("Output"), Block1198.InputPorts.Item("Input5"))
        Block.CreateLink(Block1206.OutputPorts.Item("Output"), Block1207.InputPorts.Item("Input3"))
        ' P goes to the comparison and to multiplexer Input0, so the two always see the same
        ' value.
        Block.CreateLink(Block1207.OutputPorts.Item("Output"), Block1215.InputPorts.Item("Input1"))
        Block.CreateLink(Block1207.OutputPorts.Item("Output"), Block1214.InputPorts.Item("Input0"))
        Block.CreateLink(Block1208.OutputPorts.Item("Output"), Block1205.InputPorts.Item("Input1"))
        Block.CreateLink(Block1209.OutputPorts.Item("Output"), Block1206.InputPorts.Item("Input1"))
        Block.CreateLink(Block1210.OutputPorts.Item("Output"), Block1207.InputPorts.Item("Input4"))
        Block.CreateLink(Block1211.OutputPorts.Item("Output"), Block1210.InputPorts.Item("Input1"))
        Block.CreateLink(Block1212.OutputPorts.Item("Output"), Block1207.InputPorts.Item("Input5"))
        Block.CreateLink(Block1213.OutputPorts.Item("Output"), Block1212.InputPorts.Item("Input1"))
        ' The multiplexer alone drives the exported Airflow Calculation port, so every value that
        ' leaves this block has passed the comparison.
        Block.CreateLink(Block1214.OutputPorts.Item("Output"), Me.OutputPorts.Item("Airflow Calculation"))
        ' Block1216 is wired to both Block1215 Input2 and Block1214 Input1. The value that P is
        ' tested against is therefore the same value that replaces it.
        Block.CreateLink(Block1215.OutputPorts.Item("Output"), Block1214.InputPorts.Item("Select"))
        Block.CreateLink(Block1216.OutputPorts.Item("Output"), Block1215.InputPorts.Item("Input2"))
        Block.CreateLink(Block1216.OutputPorts.Item("Output"), Block1214.InputPorts.Item("Input1"))
        ' Velocity Pressure is used only through its square root. Every term that depends on it
        ' uses s, s^2 or s^3, never the raw pressure.
        Block.CreateLink(Me.InputPorts.Item("Velocity Pressure"), Block1060.InputPorts.Item("Input"))
        ' Damper Position feeds nine places. Four are the row-1 multiplies Block1118, Block1105,
        ' Block1146 and Block1151, which use d^1 directly. The other five are the Power blocks
        ' that build d^2 to d^6.
        Block.CreateLink(Me.InputPorts.Item("Damper Position"), Block1118.InputPorts.Item("Input1"))
        Block.CreateLink(Me.InputPorts.Item("Damper Position"), Block1105.InputPorts.Item("Input1"))
        Block.CreateLink(Me.InputPorts.Item("Damper Position"), Block1146.InputPorts.Item("Input1"))
        Block.CreateLink(Me.InputPorts.Item("Damper Position"), Block1151.InputPorts.Item("Input1"))
        Block.CreateLink(Me.InputPorts.Item("Damper Position"), Block1134.InputPorts.Item("Input"))
        Block.CreateLink(Me.InputPorts.Item("Damper Position"), Block1181.InputPorts.Item("Input"))
        Block.CreateLink(Me.InputPorts.Item("Damper Position"), Block1174.InputPorts.Item("Input"))
        Block.CreateLink(Me.InputPorts.Item("Damper Position"), Block1101.InputPorts.Item("Input"))
        Block.CreateLink(Me.InputPorts.Item("Damper Position"), Block1164.InputPorts.Item("Input"))
    End Sub

End Class
