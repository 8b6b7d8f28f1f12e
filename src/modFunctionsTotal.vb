' Builds the "total" spine chart as a bitmap. Each lumbar, thoracic and cervical level gets its
' name, its left and right readings as numbers, and a horizontal bar. The bar's length comes from
' the level value scaled by grafPropTotal and passed through saturacionDiferenciaTotal. Its colour
' comes from obtenerColor and its side from esIZQ, both given the unscaled value, so the chart
' depends on those module-level members shared with the rest of modFunctions. Rows are painted
' bottom-up from L5 to C1 onto a copy of one of two background resources, chosen by fondoBlanco,
' and two colour legends finish the top edge. Any exception makes the function return Nothing
' instead of an image.
Option Explicit On
Imports System.Data.SQLite
Imports TD500v3.TD500Estadisticas
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System
Imports System.Drawing.Imaging
Imports System.Data.SqlClient

Partial Module modFunctions


    ''' <summary>
    ''' Parameters are positional and come in two groups, both listed from S1 down to Atlas. The
    ''' first group holds one value per level and drives each bar's length, colour and side. The
    ''' second group holds _I/_D pairs that are only printed, _I in the left column and _D in the
    ''' right. Only L5 through C1 get drawn rows. With this many Double arguments, a caller that
    ''' shifts one position still compiles and silently draws readings on the wrong rows. Callers
    ''' must check the result for Nothing.
    ''' </summary>
    Public Function dibujarLecturasTotal_1(ByVal S1 As Double, ByVal L5 As Double, ByVal L4 As Double, ByVal L3 As Double, ByVal L2 As Double, ByVal L1 As Double,
                                           ByVal T12 As Double, ByVal T11 As Double, ByVal T10 As Double, ByVal T9 As Double, ByVal T8 As Double, ByVal T7 As Double,
                                           ByVal T6 As Double, ByVal T5 As Double, T4 As Double, ByVal T3 As Double, ByVal T2 As Double, ByVal T1 As Double,
                                           ByVal C7 As Double, ByVal C6 As Double, ByVal C5 As Double, ByVal C4 As Double, ByVal C3 As Double, ByVal C2 As Double,
                                           ByVal C1 As Double, ByVal Atlas As Double, ByVal S1_I As Double, ByVal S1_D As Double, ByVal L5_I As Double, ByVal L5_D As Double,
                                           ByVal L4_I As Double, ByVal L4_D As Double,
                                           ByVal L3_I As Double, ByVal L3_D As Double, ByVal L2_I As Double, ByVal L2_D As Double, ByVal L1_I As Double, ByVal L1_D As Double,
                                           ByVal T12_I As Double, ByVal T12_D As Double, ByVal T11_I As Double, ByVal T11_D As Double, ByVal T10_I As Double, ByVal T10_D As Double,
                                           ByVal T9_I As Double, ByVal T9_D As Double,
                                           ByVal T8_I As Double, ByVal T8_D As Double, ByVal T7_I As Double, ByVal T7_D As Double,
                                           ByVal T6_I As Double, ByVal T6_D As Double, ByVal T5_I As Double, ByVal T5_D As Double, ByVal T4_I As Double, ByVal T4_D As Double,
                                           ByVal T3_I As Double, ByVal T3_D As Double, ByVal T2_I As Double, ByVal T2_D As Double, ByVal T1_I As Double, ByVal T1_D As Double,
                                           ByVal C7_I As Double, ByVal C7_D As Double, ByVal C6_I As Double, ByVal C6_D As Double, ByVal C5_I As Double, ByVal C5_D As Double,
                                           ByVal C4_I As Double, ByVal C4_D As Double, ByVal C3_I As Double, ByVal C3_D As Double, ByVal C2_I As Double, ByVal C2_D As Double,
                                           ByVal C1_I As Double, ByVal C1_D As Double, ByVal Atlas_I As Double, ByVal Atlas_D As Double, ByVal fondoBlanco As Boolean) As Image
        ' One Try covers resource loading, GDI+ calls and numeric conversions, so a failure in any
        ' of them ends in the Catch below rather than reaching the caller.
        Try
            ' These become the bar lengths in pixels. Each is scaled, saturated, floored to a
            ' visible minimum, and only made absolute at the moment its bar is drawn.
            Dim S1Sat, L5Sat, L4Sat, L3Sat, L2Sat, L1Sat, T12Sat, T11Sat, T10Sat, T9Sat, T8Sat, T7Sat, T6Sat, T5Sat, T4Sat, T3Sat, T2Sat, T1Sat, C7Sat, C6Sat, C5Sat, C4Sat, C3Sat, C2Sat, C1Sat As Double
            ' Scaling uses the module-level grafPropTotal, so the same readings give longer or
            ' shorter bars whenever that factor changes. For instance, with a factor of 100 a
            ' value of -0.35 becomes -35 before saturation.
            S1Sat = S1 * grafPropTotal
            L5Sat = L5 * grafPropTotal
            L4Sat = L4 * grafPropTotal
            L3Sat = L3 * grafPropTotal
            L2Sat = L2 * grafPropTotal
            L1Sat = L1 * grafPropTotal
            T12Sat = T12 * grafPropTotal
            T11Sat = T11 * grafPropTotal
            T10Sat = T10 * grafPropTotal
            T9Sat = T9 * grafPropTotal
            T8Sat = T8 * grafPropTotal
            T7Sat = T7 * grafPropTotal
            T6Sat = T6 * grafPropTotal
            T5Sat = T5 * grafPropTotal
            T4Sat = T4 * grafPropTotal
            T3Sat = T3 * grafPropTotal
            T2Sat = T2 * grafPropTotal
            T1Sat = T1 * grafPropTotal
            C7Sat = C7 * grafPropTotal
            C6Sat = C6 * grafPropTotal
            C5Sat = C5 * grafPropTotal
            C4Sat = C4 * grafPropTotal
            C3Sat = C3 * grafPropTotal
            C2Sat = C2 * grafPropTotal
            C1Sat = C1 * grafPropTotal

            ' Saturation runs after scaling, so saturacionDiferenciaTotal receives pixel-scaled
            ' numbers rather than raw readings; swapping these two passes would change every bar
            ' length.
            S1Sat = saturacionDiferenciaTotal(S1Sat)
            L5Sat = saturacionDiferenciaTotal(L5Sat)
            L4Sat = saturacionDiferenciaTotal(L4Sat)
            L3Sat = saturacionDiferenciaTotal(L3Sat)
            L2Sat = saturacionDiferenciaTotal(L2Sat)
            L1Sat = saturacionDiferenciaTotal(L1Sat)
            T12Sat = saturacionDiferenciaTotal(T12Sat)
            T11Sat = saturacionDiferenciaTotal(T11Sat)
            T10Sat = saturacionDiferenciaTotal(T10Sat)
            T9Sat = saturacionDiferenciaTotal(T9Sat)
            T8Sat = saturacionDiferenciaTotal(T8Sat)
            T7Sat = saturacionDiferenciaTotal(T7Sat)
            T6Sat = saturacionDiferenciaTotal(T6Sat)
            T5Sat = saturacionDiferenciaTotal(T5Sat)
            T4Sat = saturacionDiferenciaTotal(T4Sat)
            T3Sat = saturacionDiferenciaTotal(T3Sat)
            T2Sat = saturacionDiferenciaTotal(T2Sat)
            T1Sat = saturacionDiferenciaTotal(T1Sat)
            C7Sat = saturacionDiferenciaTotal(C7Sat)
            C6Sat = saturacionDiferenciaTotal(C6Sat)
            C5Sat = saturacionDiferenciaTotal(C5Sat)
            C4Sat = saturacionDiferenciaTotal(C4Sat)
            C3Sat = saturacionDiferenciaTotal(C3Sat)
            C2Sat = saturacionDiferenciaTotal(C2Sat)
            C1Sat = saturacionDiferenciaTotal(C1Sat)

            ' Minimum bar rule: any result strictly between -4 and 4 becomes +4, so every bar is
            ' at least as wide as the 4-px green marker and never disappears. Worked cases: 2.6
            ' gives 4, -3.9 gives 4, 0 gives 4, while exactly -4 or 4 stay as they are because the
            ' comparisons are strict. Turning a small negative into a positive loses nothing,
            ' because the side is chosen later by esIZQ on the raw value and the length is taken
            ' with Math.Abs.
            If L5Sat < 4 And L5Sat > -4 Then
                L5Sat = 4
            End If

            If L4Sat < 4 And L4Sat > -4 Then
                L4Sat = 4
            End If

            If L3Sat < 4 And L3Sat > -4 Then
                L3Sat = 4
            End If

            If L2Sat < 4 And L2Sat > -4 Then
                L2Sat = 4
            End If

            If L1Sat < 4 And L1Sat > -4 Then
                L1Sat = 4
            End If

            If T12Sat < 4 And T12Sat > -4 Then
                T12Sat = 4
            End If

            If T11Sat < 4 And T11Sat > -4 Then
                T11Sat = 4
            End If

            If T10Sat < 4 And T10Sat > -4 Then
                T10Sat = 4
            End If

            If T9Sat < 4 And T9Sat > -4 Then
                T9Sat = 4
            End If

            If T8Sat < 4 And T8Sat > -4 Then
                T8Sat = 4
            End If

            If T7Sat < 4 And T7Sat > -4 Then
                T7Sat = 4
            End If

            If T6Sat < 4 And T6Sat > -4 Then
                T6Sat = 4
            End If

            If T5Sat < 4 And T5Sat > -4 Then
                T5Sat = 4
            End If

            If T4Sat < 4 And T4Sat > -4 Then
                T4Sat = 4
            End If

            If T3Sat < 4 And T3Sat > -4 Then
                T3Sat = 4
            End If

            If T2Sat < 4 And T2Sat > -4 Then
                T2Sat = 4
            End If

            If T1Sat < 4 And T1Sat > -4 Then
                T1Sat = 4
            End If

            If C7Sat < 4 And C7Sat > -4 Then
                C7Sat = 4
            End If

            If C6Sat < 4 And C6Sat > -4 Then
                C6Sat = 4
            End If

            If C5Sat < 4 And C5Sat > -4 Then
                C5Sat = 4
            End If

            If C4Sat < 4 And C4Sat > -4 Then
                C4Sat = 4
            End If

            If C3Sat < 4 And C3Sat > -4 Then
                C3Sat = 4
            End If

            If C2Sat < 4 And C2Sat > -4 Then
                C2Sat = 4
            End If

            If C1Sat < 4 And C1Sat > -4 Then
                C1Sat = 4
            End If
            ' The 11-pt bold font is used for lumbar and thoracic names and readings. It is
            ' replaced by smaller fonts before the cervical rows, whose rows sit only about 10 to
            ' 18 px apart.
            Dim fontTexto As New Font("Microsoft Sans Serif", 11, FontStyle.Bold)
            Dim colorEstadoTexto As New SolidBrush(Color.GreenYellow)
            Dim colorDatosTexto As New SolidBrush(Color.Yellow)

            Dim imgTotal As Bitmap

            ' False selects the dark background with yellow readings, True the white background
            ' with black readings. New Bitmap copies the resource image, so drawing here never
            ' alters the shared resource and each call starts from a clean background.
            If fondoBlanco = False Then
                imgTotal = New Bitmap(My.Resources.total)
                colorDatosTexto = New SolidBrush(Color.Yellow)
            Else
                colorDatosTexto = New SolidBrush(Color.Black)
                imgTotal = New Bitmap(My.Resources.total_fondo_blanco)
            End If

            ' Labels and readings are shifted down by offset (30 px), while most bars use
            ' saltoContinuo (35 px), which puts a bar about 5 px below the top of its label.
            ' Changing one of these without the other misaligns every row. The L1 row is the
            ' exception, since its bar uses offset.
            Dim offset As Integer = 30
            Dim g As Graphics
            Dim colorBar As New Pen(colorEstadoTexto, 8)
            ' Every drawing call below paints into imgTotal through g, which is disposed just
            ' before the bitmap is returned.
            g = Graphics.FromImage(imgTotal)
            Dim saltoContinuo As Integer = 35 'AUMENTA LA ALTURA DE LA ZONA CONTINUA
            If fondoBlanco = False Then
                ' Lumbar names are orange on the dark background and black on the white one. This
                ' reset is also needed because colorEstadoTexto is reused as a scratch brush
                ' throughout, and each row leaves it set to green.
                colorEstadoTexto = New SolidBrush(Color.Orange)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            'L5
            g.DrawString("L5", fontTexto, colorEstadoTexto, 195, 560 + offset)
            ' Each level name is printed twice, at x 195 and x 280, framing the central gap. The
            ' rounded _I reading goes at x 10 and the _D reading at x 470. Math.Round returns a
            ' Double that is implicitly converted to text, so the decimal separator follows the
            ' current culture; 1.234 becomes "1,23" on a comma-decimal system.
            g.DrawString("L5", fontTexto, colorEstadoTexto, 280, 560 + offset)
            g.DrawString(Math.Round(L5_I, 2), fontTexto, colorDatosTexto, 10, 560 + offset)
            g.DrawString(Math.Round(L5_D, 2), fontTexto, colorDatosTexto, 470, 560 + offset)
            ' The bar colour comes from obtenerColor applied to the raw L5 value, not the scaled
            ' one. A pen 9 px wide stroking a 9-px-high outline leaves no hollow, so the rectangle
            ' reads as a solid bar about half a pen width larger on each side.
            colorEstadoTexto = New SolidBrush(obtenerColor(L5))
            colorBar = New Pen(colorEstadoTexto, 9)

            ' esIZQ on the raw value picks the side. A left bar ends at x 185 and grows leftward;
            ' for example, a saturated value of -12.6 gives Abs 12.6, then Convert.ToInt64 13,
            ' then a rectangle from x 172 to 185. The opposite side always gets a 4-px green
            ' marker, at 310 for a left bar or at 181–185 for a right bar, so both sides of the
            ' gap show something.
            If esIZQ(L5) = True Then
                L5Sat = Math.Abs(L5Sat)
                ' Convert.ToInt64 rounds halves to even, so 12.5 gives 12 and 13.5 gives 14. A NaN
                ' or out-of-range value throws OverflowException, which makes the whole function
                ' return Nothing rather than skipping one bar.
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(L5Sat), 560 + saltoContinuo, Convert.ToInt64(L5Sat), 9)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 9)
                g.DrawRectangle(colorBar, 310, 560 + saltoContinuo, 4, 9)
            Else
                L5Sat = Math.Abs(L5Sat)
                ' A right-side bar always starts at x 310, the inner edge of the right column, and
                ' grows rightward by the rounded length.
                g.DrawRectangle(colorBar, 310, 560 + saltoContinuo, Convert.ToInt64(L5Sat), 9)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 9)
                g.DrawRectangle(colorBar, 181, 560 + saltoContinuo, 4, 9)

            End If

            'L4
            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Orange)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The L4 row puts its labels at y 550 and its bar at 555, 40 px above L5. Row spacing
            ' is hand-set per level and is not derived from any formula.
            g.DrawString("L4", fontTexto, colorEstadoTexto, 195, 520 + offset)
            g.DrawString("L4", fontTexto, colorEstadoTexto, 280, 520 + offset)
            g.DrawString(Math.Round(L4_I, 2), fontTexto, colorDatosTexto, 10, 520 + offset)
            g.DrawString(Math.Round(L4_D, 2), fontTexto, colorDatosTexto, 470, 520 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(L4))
            colorBar = New Pen(colorEstadoTexto, 9)

            If esIZQ(L4) = True Then
                L4Sat = Math.Abs(L4Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(L4Sat), 520 + saltoContinuo, Convert.ToInt64(L4Sat), 9)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 9)
                g.DrawRectangle(colorBar, 310, 520 + saltoContinuo, 4, 9)
            Else
                L4Sat = Math.Abs(L4Sat)
                g.DrawRectangle(colorBar, 310, 520 + saltoContinuo, Convert.ToInt64(L4Sat), 9)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 9)
                g.DrawRectangle(colorBar, 181, 520 + saltoContinuo, 4, 9)

            End If

            'L3
            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Orange)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The L3 row puts its labels at y 515. Its bar is at 480 + 35 + 5 = 520, the same 5-px
            ' drop as other rows, only written as a different sum.
            g.DrawString("L3", fontTexto, colorEstadoTexto, 195, 485 + offset)
            g.DrawString("L3", fontTexto, colorEstadoTexto, 280, 485 + offset)
            g.DrawString(Math.Round(L3_I, 2), fontTexto, colorDatosTexto, 10, 485 + offset)
            g.DrawString(Math.Round(L3_D, 2), fontTexto, colorDatosTexto, 470, 485 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(L3))
            colorBar = New Pen(colorEstadoTexto, 9)

            If esIZQ(L3) = True Then
                L3Sat = Math.Abs(L3Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(L3Sat), 480 + saltoContinuo + 5, Convert.ToInt64(L3Sat), 9)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 9)
                g.DrawRectangle(colorBar, 310, 480 + saltoContinuo + 5, 4, 9)
            Else
                L3Sat = Math.Abs(L3Sat)
                g.DrawRectangle(colorBar, 310, 480 + saltoContinuo + 5, Convert.ToInt64(L3Sat), 9)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 9)
                g.DrawRectangle(colorBar, 181, 480 + saltoContinuo + 5, 4, 9)

            End If

            'L2
            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Orange)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The L2 row puts its labels at y 470 and its bar at 475.
            g.DrawString("L2", fontTexto, colorEstadoTexto, 195, 440 + offset)
            g.DrawString("L2", fontTexto, colorEstadoTexto, 280, 440 + offset)
            g.DrawString(Math.Round(L2_I, 2), fontTexto, colorDatosTexto, 10, 440 + offset)
            g.DrawString(Math.Round(L2_D, 2), fontTexto, colorDatosTexto, 470, 440 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(L2))
            colorBar = New Pen(colorEstadoTexto, 9)

            If esIZQ(L2) = True Then
                L2Sat = Math.Abs(L2Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(L2Sat), 440 + saltoContinuo, Convert.ToInt64(L2Sat), 9)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 9)
                g.DrawRectangle(colorBar, 310, 440 + saltoContinuo, 4, 9)
            Else
                L2Sat = Math.Abs(L2Sat)
                g.DrawRectangle(colorBar, 310, 440 + saltoContinuo, Convert.ToInt64(L2Sat), 9)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 9)
                g.DrawRectangle(colorBar, 181, 440 + saltoContinuo, 4, 9)

            End If

            'L1
            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Orange)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The L1 row puts its labels at y 435.
            g.DrawString("L1", fontTexto, colorEstadoTexto, 195, 405 + offset)
            g.DrawString("L1", fontTexto, colorEstadoTexto, 280, 405 + offset)
            g.DrawString(Math.Round(L1_I, 2), fontTexto, colorDatosTexto, 10, 405 + offset)
            g.DrawString(Math.Round(L1_D, 2), fontTexto, colorDatosTexto, 470, 405 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(L1))
            colorBar = New Pen(colorEstadoTexto, 9)

            If esIZQ(L1) = True Then
                L1Sat = Math.Abs(L1Sat)
                ' In this row the bar and marker use offset instead of saltoContinuo, so the bar
                ' sits at y 435, level with the label top rather than 5 px below it. Changing
                ' saltoContinuo will not move this row.
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(L1Sat), 405 + offset, Convert.ToInt64(L1Sat), 9)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 9)
                g.DrawRectangle(colorBar, 310, 405 + offset, 4, 9)
            Else
                L1Sat = Math.Abs(L1Sat)
                g.DrawRectangle(colorBar, 310, 405 + offset, Convert.ToInt64(L1Sat), 9)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 9)
                g.DrawRectangle(colorBar, 181, 405 + offset, 4, 9)

            End If
            'T12
            If fondoBlanco = False Then
                ' Thoracic names are yellow on the dark background and black on the white one.
                ' This row is reset from the green that the L1 row left behind.
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The three-character names T12, T11 and T10 move their right-hand copy to x 270
            ' instead of 280, which keeps the wider text clear of the bar column starting at 310.
            g.DrawString("T12", fontTexto, colorEstadoTexto, 195, 374 + offset)
            g.DrawString("T12", fontTexto, colorEstadoTexto, 270, 374 + offset)
            g.DrawString(Math.Round(T12_I, 2), fontTexto, colorDatosTexto, 10, 374 + offset)
            g.DrawString(Math.Round(T12_D, 2), fontTexto, colorDatosTexto, 470, 374 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T12))
            ' Bar thickness shrinks going up the spine. Lumbar rows use 9, T12–T11 use 8, T10–T5
            ' use 7, T4–T3 use 6, T2 uses 5, T1 uses pen 4 on a 5-px rectangle, and the cervical
            ' rows use pen 4 on 2-px rectangles. Pen width and rectangle height change together in
            ' each row.
            colorBar = New Pen(colorEstadoTexto, 8)

            If esIZQ(T12) = True Then
                T12Sat = Math.Abs(T12Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T12Sat), 374 + saltoContinuo, Convert.ToInt64(T12Sat), 8)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 8)
                g.DrawRectangle(colorBar, 310, 374 + saltoContinuo, 4, 8)
            Else
                T12Sat = Math.Abs(T12Sat)
                g.DrawRectangle(colorBar, 310, 374 + saltoContinuo, Convert.ToInt64(T12Sat), 8)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 8)
                g.DrawRectangle(colorBar, 181, 374 + saltoContinuo, 4, 8)

            End If

            ' The thoracic name colour is restored before every row, because the previous row
            ' ended with colorEstadoTexto set to green.
            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The T11 row puts its labels at y 365 and its bar at 370, 39 px above T12.
            g.DrawString("T11", fontTexto, colorEstadoTexto, 195, 335 + offset)
            g.DrawString("T11", fontTexto, colorEstadoTexto, 270, 335 + offset)
            g.DrawString(Math.Round(T11_I, 2), fontTexto, colorDatosTexto, 10, 335 + offset)
            g.DrawString(Math.Round(T11_D, 2), fontTexto, colorDatosTexto, 470, 335 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T11))
            colorBar = New Pen(colorEstadoTexto, 8)

            If esIZQ(T11) = True Then
                T11Sat = Math.Abs(T11Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T11Sat), 335 + saltoContinuo, Convert.ToInt64(T11Sat), 8)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 8)
                g.DrawRectangle(colorBar, 310, 335 + saltoContinuo, 4, 8)
            Else
                T11Sat = Math.Abs(T11Sat)
                g.DrawRectangle(colorBar, 310, 335 + saltoContinuo, Convert.ToInt64(T11Sat), 8)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 8)
                g.DrawRectangle(colorBar, 181, 335 + saltoContinuo, 4, 8)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The T10 row shifts its left name copy to x 192 as well, because three characters at
            ' 11 pt are wider than the two-character names.
            g.DrawString("T10", fontTexto, colorEstadoTexto, 192, 306 + offset)
            g.DrawString("T10", fontTexto, colorEstadoTexto, 270, 306 + offset)
            g.DrawString(Math.Round(T10_I, 2), fontTexto, colorDatosTexto, 10, 306 + offset)
            g.DrawString(Math.Round(T10_D, 2), fontTexto, colorDatosTexto, 470, 306 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T10))
            ' From T10 through T5, bars use a 7-px pen on 7-px-high rectangles.
            colorBar = New Pen(colorEstadoTexto, 7)

            If esIZQ(T10) = True Then

                T10Sat = Math.Abs(T10Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T10Sat), 306 + saltoContinuo, Convert.ToInt64(T10Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 310, 306 + saltoContinuo, 4, 7)
            Else
                T10Sat = Math.Abs(T10Sat)
                g.DrawRectangle(colorBar, 310, 306 + saltoContinuo, Convert.ToInt64(T10Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 181, 306 + saltoContinuo, 4, 7)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' From T9 on, names are two characters again, so the right copy returns to x 280.
            g.DrawString("T9", fontTexto, colorEstadoTexto, 195, 273 + offset)
            g.DrawString("T9", fontTexto, colorEstadoTexto, 280, 273 + offset)
            g.DrawString(Math.Round(T9_I, 2), fontTexto, colorDatosTexto, 10, 273 + offset)
            g.DrawString(Math.Round(T9_D, 2), fontTexto, colorDatosTexto, 470, 273 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T9))
            colorBar = New Pen(colorEstadoTexto, 7)

            If esIZQ(T9) = True Then
                T9Sat = Math.Abs(T9Sat)
                ' The T9 bar sits at y 308 (273 + 35), 5 px below its label at 303.
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T9Sat), 273 + saltoContinuo, Convert.ToInt64(T9Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 310, 273 + saltoContinuo, 4, 7)
            Else
                T9Sat = Math.Abs(T9Sat)
                g.DrawRectangle(colorBar, 310, 273 + saltoContinuo, Convert.ToInt64(T9Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 181, 273 + saltoContinuo, 4, 7)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The T8 row puts its labels at y 275 and its bar at 280. From here upward the gaps
            ' between rows keep shrinking.
            g.DrawString("T8", fontTexto, colorEstadoTexto, 195, 245 + offset)
            g.DrawString("T8", fontTexto, colorEstadoTexto, 280, 245 + offset)
            g.DrawString(Math.Round(T8_I, 2), fontTexto, colorDatosTexto, 10, 245 + offset)
            g.DrawString(Math.Round(T8_D, 2), fontTexto, colorDatosTexto, 470, 245 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T8))
            colorBar = New Pen(colorEstadoTexto, 7)

            If esIZQ(T8) = True Then
                T8Sat = Math.Abs(T8Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T8Sat), 245 + saltoContinuo, Convert.ToInt64(T8Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 310, 245 + saltoContinuo, 4, 7)
            Else
                T8Sat = Math.Abs(T8Sat)
                g.DrawRectangle(colorBar, 310, 245 + saltoContinuo, Convert.ToInt64(T8Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 181, 245 + saltoContinuo, 4, 7)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The T7 row puts its labels at y 247 and its bar at 252.
            g.DrawString("T7", fontTexto, colorEstadoTexto, 195, 217 + offset)
            g.DrawString("T7", fontTexto, colorEstadoTexto, 280, 217 + offset)
            g.DrawString(Math.Round(T7_I, 2), fontTexto, colorDatosTexto, 10, 217 + offset)
            g.DrawString(Math.Round(T7_D, 2), fontTexto, colorDatosTexto, 470, 217 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T7))
            colorBar = New Pen(colorEstadoTexto, 7)

            If esIZQ(T7) = True Then
                T7Sat = Math.Abs(T7Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T7Sat), 217 + saltoContinuo, Convert.ToInt64(T7Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 310, 217 + saltoContinuo, 4, 7)
            Else
                T7Sat = Math.Abs(T7Sat)
                g.DrawRectangle(colorBar, 310, 217 + saltoContinuo, Convert.ToInt64(T7Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 181, 217 + saltoContinuo, 4, 7)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The T6 row puts its labels at y 220 and its bar at 225.
            g.DrawString("T6", fontTexto, colorEstadoTexto, 195, 190 + offset)
            g.DrawString("T6", fontTexto, colorEstadoTexto, 280, 190 + offset)
            g.DrawString(Math.Round(T6_I, 2), fontTexto, colorDatosTexto, 10, 190 + offset)
            g.DrawString(Math.Round(T6_D, 2), fontTexto, colorDatosTexto, 470, 190 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T6))
            colorBar = New Pen(colorEstadoTexto, 7)

            If esIZQ(T6) = True Then
                T6Sat = Math.Abs(T6Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T6Sat), 190 + saltoContinuo, Convert.ToInt64(T6Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 310, 190 + saltoContinuo, 4, 7)
            Else
                T6Sat = Math.Abs(T6Sat)
                g.DrawRectangle(colorBar, 310, 190 + saltoContinuo, Convert.ToInt64(T6Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 181, 190 + saltoContinuo, 4, 7)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The T5 row puts its labels at y 197 and its bar at 202, only 23 px above T6.
            g.DrawString("T5", fontTexto, colorEstadoTexto, 195, 167 + offset)
            g.DrawString("T5", fontTexto, colorEstadoTexto, 280, 167 + offset)
            g.DrawString(Math.Round(T5_I, 2), fontTexto, colorDatosTexto, 10, 167 + offset)
            g.DrawString(Math.Round(T5_D, 2), fontTexto, colorDatosTexto, 470, 167 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T5))
            colorBar = New Pen(colorEstadoTexto, 7)

            If esIZQ(T5) = True Then
                T5Sat = Math.Abs(T5Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T5Sat), 167 + saltoContinuo, Convert.ToInt64(T5Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 310, 167 + saltoContinuo, 4, 7)
            Else
                T5Sat = Math.Abs(T5Sat)
                g.DrawRectangle(colorBar, 310, 167 + saltoContinuo, Convert.ToInt64(T5Sat), 7)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 7)
                g.DrawRectangle(colorBar, 181, 167 + saltoContinuo, 4, 7)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            g.DrawString("T4", fontTexto, colorEstadoTexto, 195, 146 + offset)
            g.DrawString("T4", fontTexto, colorEstadoTexto, 280, 146 + offset)
            g.DrawString(Math.Round(T4_I, 2), fontTexto, colorDatosTexto, 10, 146 + offset)
            g.DrawString(Math.Round(T4_D, 2), fontTexto, colorDatosTexto, 470, 146 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T4))
            ' T4 and T3 use a 6-px pen on 6-px-high rectangles.
            colorBar = New Pen(colorEstadoTexto, 6)

            If esIZQ(T4) = True Then
                T4Sat = Math.Abs(T4Sat)
                ' The T4 bar sits at y 181 (146 + 35), with the label at 176.
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T4Sat), 146 + saltoContinuo, Convert.ToInt64(T4Sat), 6)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 6)
                g.DrawRectangle(colorBar, 310, 146 + saltoContinuo, 4, 6)
            Else
                T4Sat = Math.Abs(T4Sat)
                g.DrawRectangle(colorBar, 310, 146 + saltoContinuo, Convert.ToInt64(T4Sat), 6)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 6)
                g.DrawRectangle(colorBar, 181, 146 + saltoContinuo, 4, 6)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            g.DrawString("T3", fontTexto, colorEstadoTexto, 195, 128 + offset)
            g.DrawString("T3", fontTexto, colorEstadoTexto, 280, 128 + offset)
            g.DrawString(Math.Round(T3_I, 2), fontTexto, colorDatosTexto, 10, 128 + offset)
            g.DrawString(Math.Round(T3_D, 2), fontTexto, colorDatosTexto, 470, 128 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T3))
            colorBar = New Pen(colorEstadoTexto, 6)

            If esIZQ(T3) = True Then
                T3Sat = Math.Abs(T3Sat)
                ' The T3 bar is based on 129 while its label uses 128, so the bar lands at 164
                ' against a label at 158. The gap is 6 px here instead of the usual 5.
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T3Sat), 129 + saltoContinuo, Convert.ToInt64(T3Sat), 6)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 6)
                g.DrawRectangle(colorBar, 310, 129 + saltoContinuo, 4, 6)
            Else
                T3Sat = Math.Abs(T3Sat)
                g.DrawRectangle(colorBar, 310, 129 + saltoContinuo, Convert.ToInt64(T3Sat), 6)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 6)
                g.DrawRectangle(colorBar, 181, 129 + saltoContinuo, 4, 6)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            g.DrawString("T2", fontTexto, colorEstadoTexto, 195, 111 + offset)
            g.DrawString("T2", fontTexto, colorEstadoTexto, 280, 111 + offset)
            g.DrawString(Math.Round(T2_I, 2), fontTexto, colorDatosTexto, 10, 111 + offset)
            g.DrawString(Math.Round(T2_D, 2), fontTexto, colorDatosTexto, 470, 111 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T2))
            ' T2 drops to a 5-px pen and 5-px rectangles. The row puts its labels at y 141 and its
            ' bar at 146.
            colorBar = New Pen(colorEstadoTexto, 5)

            If esIZQ(T2) = True Then
                T2Sat = Math.Abs(T2Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T2Sat), 111 + saltoContinuo, Convert.ToInt64(T2Sat), 5)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 5)
                g.DrawRectangle(colorBar, 310, 111 + saltoContinuo, 4, 5)
            Else
                T2Sat = Math.Abs(T2Sat)
                g.DrawRectangle(colorBar, 310, 111 + saltoContinuo, Convert.ToInt64(T2Sat), 5)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 5)
                g.DrawRectangle(colorBar, 181, 111 + saltoContinuo, 4, 5)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.Yellow)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            g.DrawString("T1", fontTexto, colorEstadoTexto, 195, 96 + offset)
            g.DrawString("T1", fontTexto, colorEstadoTexto, 280, 96 + offset)
            g.DrawString(Math.Round(T1_I, 2), fontTexto, colorDatosTexto, 10, 96 + offset)
            g.DrawString(Math.Round(T1_D, 2), fontTexto, colorDatosTexto, 470, 96 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(T1))
            ' For T1 the pen narrows to 4 while the rectangle keeps a height of 5. The row puts
            ' its labels at y 126 and its bar at 131.
            colorBar = New Pen(colorEstadoTexto, 4)

            If esIZQ(T1) = True Then
                T1Sat = Math.Abs(T1Sat)
                g.DrawRectangle(colorBar, 185 - Convert.ToInt64(T1Sat), 96 + saltoContinuo, Convert.ToInt64(T1Sat), 5)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 310, 96 + saltoContinuo, 4, 5)
            Else
                T1Sat = Math.Abs(T1Sat)
                g.DrawRectangle(colorBar, 310, 96 + saltoContinuo, Convert.ToInt64(T1Sat), 5)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 181, 96 + saltoContinuo, 4, 5)

            End If


            ' Cervical names switch to 7-pt bold because their rows are closer together.
            ' Reassigning fontTexto here affects every later DrawString that uses it.
            fontTexto = New Font("Microsoft Sans Serif", 7, FontStyle.Bold)

            ' Cervical readings get their own 8-pt font, slightly larger than the 7-pt names, so
            ' the numbers stay legible in the tight rows.
            Dim fontTextoDecimal As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            If fondoBlanco = False Then
                ' Cervical names are orange-red on the dark background and black on the white one.
                colorEstadoTexto = New SolidBrush(Color.OrangeRed)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If


            ' Cervical names move to x 197 on the left, 2 px right of the lumbar and thoracic
            ' position.
            g.DrawString("C7", fontTexto, colorEstadoTexto, 197, 85 + offset)
            g.DrawString("C7", fontTexto, colorEstadoTexto, 280, 85 + offset)
            g.DrawString(Math.Round(C7_I, 2), fontTextoDecimal, colorDatosTexto, 10, 85 + offset)
            g.DrawString(Math.Round(C7_D, 2), fontTextoDecimal, colorDatosTexto, 470, 85 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(C7))
            ' Cervical bars use a 4-px pen on 2-px-high rectangles. The left bar's inner edge
            ' moves to x 187 and the opposite marker to 183–187, both 2 px right of the thoracic
            ' values. Right bars still start at 310.
            colorBar = New Pen(colorEstadoTexto, 4)

            If esIZQ(C7) = True Then
                C7Sat = Math.Abs(C7Sat)
                ' Each cervical bar uses a base 1 px above its label base, plus saltoContinuo
                ' instead of offset. For C7 the label is at y 115 and the bar at 119, a 4-px drop.
                g.DrawRectangle(colorBar, 187 - Convert.ToInt64(C7Sat), 84 + saltoContinuo, Convert.ToInt64(C7Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 310, 84 + saltoContinuo, 4, 2)
            Else
                C7Sat = Math.Abs(C7Sat)
                g.DrawRectangle(colorBar, 310, 84 + saltoContinuo, Convert.ToInt64(C7Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 183, 84 + saltoContinuo, 4, 2)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.OrangeRed)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The C6 row puts its labels at y 103 and its bar at 107.
            g.DrawString("C6", fontTexto, colorEstadoTexto, 197, 73 + offset)
            g.DrawString("C6", fontTexto, colorEstadoTexto, 280, 73 + offset)
            g.DrawString(Math.Round(C6_I, 2), fontTextoDecimal, colorDatosTexto, 10, 73 + offset)
            g.DrawString(Math.Round(C6_D, 2), fontTextoDecimal, colorDatosTexto, 470, 73 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(C6))
            colorBar = New Pen(colorEstadoTexto, 4)

            If esIZQ(C6) = True Then
                C6Sat = Math.Abs(C6Sat)
                g.DrawRectangle(colorBar, 187 - Convert.ToInt64(C6Sat), 72 + saltoContinuo, Convert.ToInt64(C6Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 310, 72 + saltoContinuo, 4, 2)
            Else
                C6Sat = Math.Abs(C6Sat)
                g.DrawRectangle(colorBar, 310, 72 + saltoContinuo, Convert.ToInt64(C6Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 183, 72 + saltoContinuo, 4, 2)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.OrangeRed)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The C5 row puts its labels at y 93 and its bar at 97, just 10 px above C6.
            g.DrawString("C5", fontTexto, colorEstadoTexto, 197, 63 + offset)
            g.DrawString("C5", fontTexto, colorEstadoTexto, 280, 63 + offset)
            g.DrawString(Math.Round(C5_I, 2), fontTextoDecimal, colorDatosTexto, 10, 63 + offset)
            g.DrawString(Math.Round(C5_D, 2), fontTextoDecimal, colorDatosTexto, 470, 63 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(C5))
            colorBar = New Pen(colorEstadoTexto, 4)

            If esIZQ(C5) = True Then
                C5Sat = Math.Abs(C5Sat)
                g.DrawRectangle(colorBar, 187 - Convert.ToInt64(C5Sat), 62 + saltoContinuo, Convert.ToInt64(C5Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 310, 62 + saltoContinuo, 4, 2)
            Else
                C5Sat = Math.Abs(C5Sat)
                g.DrawRectangle(colorBar, 310, 62 + saltoContinuo, Convert.ToInt64(C5Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 183, 62 + saltoContinuo, 4, 2)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.OrangeRed)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The C4 row puts its labels at y 80 and its bar at 84.
            g.DrawString("C4", fontTexto, colorEstadoTexto, 197, 50 + offset)
            g.DrawString("C4", fontTexto, colorEstadoTexto, 280, 50 + offset)
            g.DrawString(Math.Round(C4_I, 2), fontTextoDecimal, colorDatosTexto, 10, 50 + offset)
            g.DrawString(Math.Round(C4_D, 2), fontTextoDecimal, colorDatosTexto, 470, 50 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(C4))
            colorBar = New Pen(colorEstadoTexto, 4)

            If esIZQ(C4) = True Then
                C4Sat = Math.Abs(C4Sat)
                g.DrawRectangle(colorBar, 187 - Convert.ToInt64(C4Sat), 49 + saltoContinuo, Convert.ToInt64(C4Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 310, 49 + saltoContinuo, 4, 2)
            Else
                C4Sat = Math.Abs(C4Sat)
                g.DrawRectangle(colorBar, 310, 49 + saltoContinuo, Convert.ToInt64(C4Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 183, 49 + saltoContinuo, 4, 2)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.OrangeRed)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The C3 row puts its labels at y 62 and its bar at 66.
            g.DrawString("C3", fontTexto, colorEstadoTexto, 197, 32 + offset)
            g.DrawString("C3", fontTexto, colorEstadoTexto, 280, 32 + offset)
            g.DrawString(Math.Round(C3_I, 2), fontTextoDecimal, colorDatosTexto, 10, 32 + offset)
            g.DrawString(Math.Round(C3_D, 2), fontTextoDecimal, colorDatosTexto, 470, 32 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(C3))
            colorBar = New Pen(colorEstadoTexto, 4)

            If esIZQ(C3) = True Then
                C3Sat = Math.Abs(C3Sat)
                g.DrawRectangle(colorBar, 187 - Convert.ToInt64(C3Sat), 31 + saltoContinuo, Convert.ToInt64(C3Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 310, 31 + saltoContinuo, 4, 2)
            Else
                C3Sat = Math.Abs(C3Sat)
                g.DrawRectangle(colorBar, 310, 31 + saltoContinuo, Convert.ToInt64(C3Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 183, 31 + saltoContinuo, 4, 2)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.OrangeRed)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' The C2 row puts its labels at y 51. Its bar base is 22 rather than 20, so the bar is
            ' at 57, a 6-px drop instead of 4.
            g.DrawString("C2", fontTexto, colorEstadoTexto, 197, 21 + offset)
            g.DrawString("C2", fontTexto, colorEstadoTexto, 280, 21 + offset)
            g.DrawString(Math.Round(C2_I, 2), fontTextoDecimal, colorDatosTexto, 10, 21 + offset)
            g.DrawString(Math.Round(C2_D, 2), fontTextoDecimal, colorDatosTexto, 470, 21 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(C2))
            colorBar = New Pen(colorEstadoTexto, 4)

            If esIZQ(C2) = True Then
                C2Sat = Math.Abs(C2Sat)
                g.DrawRectangle(colorBar, 187 - Convert.ToInt64(C2Sat), 22 + saltoContinuo, Convert.ToInt64(C2Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 310, 22 + saltoContinuo, 4, 2)
            Else
                C2Sat = Math.Abs(C2Sat)
                g.DrawRectangle(colorBar, 310, 22 + saltoContinuo, Convert.ToInt64(C2Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 183, 22 + saltoContinuo, 4, 2)

            End If

            If fondoBlanco = False Then
                colorEstadoTexto = New SolidBrush(Color.OrangeRed)
            Else
                colorEstadoTexto = New SolidBrush(Color.Black)
            End If

            ' C1 is the top row, with labels at y 39 and a bar at 43, just below the legends drawn
            ' at y 6–8.
            g.DrawString("C1", fontTexto, colorEstadoTexto, 197, 9 + offset)
            g.DrawString("C1", fontTexto, colorEstadoTexto, 280, 9 + offset)
            g.DrawString(Math.Round(C1_I, 2), fontTextoDecimal, colorDatosTexto, 10, 9 + offset)
            g.DrawString(Math.Round(C1_D, 2), fontTextoDecimal, colorDatosTexto, 470, 9 + offset)
            colorEstadoTexto = New SolidBrush(obtenerColor(C1))
            colorBar = New Pen(colorEstadoTexto, 4)

            If esIZQ(C1) = True Then
                C1Sat = Math.Abs(C1Sat)
                g.DrawRectangle(colorBar, 187 - Convert.ToInt64(C1Sat), 8 + saltoContinuo, Convert.ToInt64(C1Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 310, 8 + saltoContinuo, 4, 2)
            Else
                C1Sat = Math.Abs(C1Sat)
                g.DrawRectangle(colorBar, 310, 8 + saltoContinuo, Convert.ToInt64(C1Sat), 2)
                colorEstadoTexto = New SolidBrush(Color.Green)
                colorBar = New Pen(colorEstadoTexto, 4)
                g.DrawRectangle(colorBar, 183, 8 + saltoContinuo, 4, 2)

            End If

            'SATURACIONES
            colorEstadoTexto = New SolidBrush(Color.Green)
            ' The left legend is four 40 × 6 swatches at y 8, in green, yellow, orange and red,
            ' placed every 50 px from x 6. The 9-px pen makes each swatch look solid, as with the
            ' bars.
            colorBar = New Pen(colorEstadoTexto, 9)
            g.DrawRectangle(colorBar, 6, 8, 40, 6)
            colorEstadoTexto = New SolidBrush(Color.Yellow)
            colorBar = New Pen(colorEstadoTexto, 9)
            g.DrawRectangle(colorBar, 56, 8, 40, 6)
            colorEstadoTexto = New SolidBrush(Color.Orange)
            colorBar = New Pen(colorEstadoTexto, 9)
            g.DrawRectangle(colorBar, 106, 8, 40, 6)
            colorEstadoTexto = New SolidBrush(Color.Red)
            colorBar = New Pen(colorEstadoTexto, 9)
            g.DrawRectangle(colorBar, 156, 8, 40, 6)
            fontTexto = New Font("Arial", 7, FontStyle.Regular)
            colorEstadoTexto = New SolidBrush(Color.White)

            ' The swatch captions come from localized string resources, so their text depends on
            ' the UI language. They are white except on the yellow swatch, which uses black for
            ' contrast.
            g.DrawString(My.Resources.Recurso.Verde, fontTexto, colorEstadoTexto, 8, 6)
            g.DrawString(My.Resources.Recurso.Naranja, fontTexto, colorEstadoTexto, 105, 6)
            g.DrawString(My.Resources.Recurso.Rojo, fontTexto, colorEstadoTexto, 158, 6)
            colorEstadoTexto = New SolidBrush(Color.Black)
            g.DrawString(My.Resources.Recurso.Amarillo, fontTexto, colorEstadoTexto, 59, 6)





            ' The right legend repeats the same four colours shifted 300 px to the right, from x
            ' 306 to 456.
            colorEstadoTexto = New SolidBrush(Color.Green)
            colorBar = New Pen(colorEstadoTexto, 9)
            g.DrawRectangle(colorBar, 306, 8, 40, 6)
            colorEstadoTexto = New SolidBrush(Color.Yellow)
            colorBar = New Pen(colorEstadoTexto, 9)
            g.DrawRectangle(colorBar, 356, 8, 40, 6)
            colorEstadoTexto = New SolidBrush(Color.Orange)
            colorBar = New Pen(colorEstadoTexto, 9)
            g.DrawRectangle(colorBar, 406, 8, 40, 6)
            colorEstadoTexto = New SolidBrush(Color.Red)
            colorBar = New Pen(colorEstadoTexto, 9)
            g.DrawRectangle(colorBar, 456, 8, 40, 6)
            fontTexto = New Font("Arial", 7, FontStyle.Regular)
            colorEstadoTexto = New SolidBrush(Color.White)

            ' These captions are literal strings with a comma as decimal separator. Unlike the
            ' readings printed above, they do not follow the current culture or any value computed
            ' in this function. As on the left, the caption on yellow ("0,4") is drawn in black
            ' and the others in white.
            g.DrawString("0,2", fontTexto, colorEstadoTexto, 318, 6)
            g.DrawString("0,7", fontTexto, colorEstadoTexto, 415, 6)
            g.DrawString("1,0", fontTexto, colorEstadoTexto, 468, 6)
            colorEstadoTexto = New SolidBrush(Color.Black)
            g.DrawString("0,4", fontTexto, colorEstadoTexto, 369, 6)
            ' Disposing the Graphics releases its GDI+ resources. The bitmap itself stays valid
            ' and is handed to the caller.
            g.Dispose()

            ' The caller receives and owns a bitmap the size of the selected background resource.
            Return imgTotal

        Catch ex As Exception
            ' Any failure, such as a missing resource or a NaN reaching Convert.ToInt64, discards
            ' the partly drawn bitmap. The caller gets Nothing and no message is shown or logged
            ' here.
            Return Nothing
        End Try

    End Function

End Module
