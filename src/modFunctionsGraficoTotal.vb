' Draws a composite chart onto a copy of an embedded background image. Twenty-five Double
' readings, from Atlas through C1–C7, T1–T12 and L1–L5, each become one horizontal bar in its own
' row, with a green marker on the opposite side and a text label on both sides. Each reading is
' scaled by the module value grafPropTotal, passed through saturacionDiferenciaTotal, forced to a
' minimum magnitude, and adjusted by corregirValor just before drawing. esIZQ and obtenerColor
' receive the raw parameter to pick the side and the colour. Two four-swatch colour legends are
' painted along the top, and the finished bitmap is returned, or Nothing if any step throws.
Partial Module modFunctions

    ''' <summary>
    ''' Parameters run from the bottom row (L5) up to Atlas, which matches the order rows are drawn,
    ''' not their top-to-bottom order in the picture. fondoBlanco selects both the background
    ''' resource and the label colour. The caller gets a new Bitmap and must check for Nothing,
    ''' which is returned for every exception caught inside.
    ''' </summary>
    Public Function dibujarLecturasTotal(ByVal S1 As Double, ByVal L5 As Double, ByVal L4 As Double, ByVal L3 As Double, ByVal L2 As Double, ByVal L1 As Double, ByVal T12 As Double, ByVal T11 As Double, ByVal T10 As Double, ByVal T9 As Double, ByVal T8 As Double, ByVal T7 As Double, ByVal T6 As Double, ByVal T5 As Double, ByVal T4 As Double, ByVal T3 As Double, ByVal T2 As Double, ByVal T1 As Double, ByVal C7 As Double, ByVal C6 As Double, ByVal C5 As Double, ByVal C4 As Double, ByVal C3 As Double, ByVal C2 As Double, ByVal C1 As Double, ByVal Atlas As Double, ByVal fondoBlanco As Boolean) As System.Drawing.Image

        Try
            ' Every reading is multiplied by the same module-level grafPropTotal. These scaled
            ' copies, not the parameters, end up as pixel widths in DrawRectangle. The raw
            ' parameters are kept because the side test and the colour lookup further down use
            ' them rather than these copies.
            Dim _L5 As Double = (L5 * grafPropTotal)
            Dim _L4 As Double = (L4 * grafPropTotal)
            Dim _L3 As Double = (L3 * grafPropTotal)
            Dim _L2 As Double = (L2 * grafPropTotal)
            Dim _L1 As Double = (L1 * grafPropTotal)
            Dim _T12 As Double = (T12 * grafPropTotal)
            Dim _T11 As Double = (T11 * grafPropTotal)
            Dim _T10 As Double = (T10 * grafPropTotal)
            Dim _T9 As Double = (T9 * grafPropTotal)
            Dim _T8 As Double = (T8 * grafPropTotal)
            Dim _T7 As Double = (T7 * grafPropTotal)
            Dim _T6 As Double = (T6 * grafPropTotal)
            Dim _T5 As Double = (T5 * grafPropTotal)
            Dim _T4 As Double = (T4 * grafPropTotal)
            Dim _T3 As Double = (T3 * grafPropTotal)
            Dim _T2 As Double = (T2 * grafPropTotal)
            Dim _T1 As Double = (T1 * grafPropTotal)
            Dim _C7 As Double = (C7 * grafPropTotal)
            Dim _C6 As Double = (C6 * grafPropTotal)
            Dim _C5 As Double = (C5 * grafPropTotal)
            Dim _C4 As Double = (C4 * grafPropTotal)
            Dim _C3 As Double = (C3 * grafPropTotal)
            Dim _C2 As Double = (C2 * grafPropTotal)
            Dim _C1 As Double = (C1 * grafPropTotal)
            Dim _atlas As Double = (Atlas * grafPropTotal)

            ' The five L values go through saturacionDiferenciaTotal before the minimum-magnitude
            ' check below. The T, C and Atlas values are checked first and saturated afterwards.
            ' Moving either block changes which value the ±4 test sees, so the two orders are not
            ' interchangeable.
            _L5 = saturacionDiferenciaTotal(_L5)
            _L4 = saturacionDiferenciaTotal(_L4)
            _L3 = saturacionDiferenciaTotal(_L3)
            _L2 = saturacionDiferenciaTotal(_L2)
            _L1 = saturacionDiferenciaTotal(_L1)

            ' Any scaled value strictly between -4 and 4 is replaced by +4, so a near-zero reading
            ' still yields a 4-pixel bar. The sign is lost here: -3.9 becomes 4, while exactly -4
            ' and 4 are left unchanged. And evaluates both comparisons, which has no effect here
            ' because neither has side effects.
            If (_L5 < 4 And _L5 > -4) Then
                _L5 = 4
            End If
            If (_L4 < 4 And _L4 > -4) Then
                _L4 = 4
            End If
            If (_L3 < 4 And _L3 > -4) Then
                _L3 = 4
            End If
            If (_L2 < 4 And _L2 > -4) Then
                _L2 = 4
            End If
            If (_L1 < 4 And _L1 > -4) Then
                _L1 = 4
            End If
            If (_T12 < 4 And _T12 > -4) Then
                _T12 = 4
            End If
            If (_T11 < 4 And _T11 > -4) Then
                _T11 = 4
            End If
            If (_T10 < 4 And _T10 > -4) Then
                _T10 = 4
            End If
            If (_T9 < 4 And _T9 > -4) Then
                _T9 = 4
            End If
            If (_T8 < 4 And _T8 > -4) Then
                _T8 = 4
            End If
            If (_T7 < 4 And _T7 > -4) Then
                _T7 = 4
            End If
            If (_T6 < 4 And _T6 > -4) Then
                _T6 = 4
            End If
            If (_T5 < 4 And _T5 > -4) Then
                _T5 = 4
            End If
            If (_T4 < 4 And _T4 > -4) Then
                _T4 = 4
            End If
            If (_T3 < 4 And _T3 > -4) Then
                _T3 = 4
            End If
            If (_T2 < 4 And _T2 > -4) Then
                _T2 = 4
            End If
            If (_T1 < 4 And _T1 > -4) Then
                _T1 = 4
            End If
            If (_C7 < 4 And _C7 > -4) Then
                _C7 = 4
            End If
            If (_C6 < 4 And _C6 > -4) Then
                _C6 = 4
            End If
            If (_C5 < 4 And _C5 > -4) Then
                _C5 = 4
            End If
            If (_C4 < 4 And _C4 > -4) Then
                _C4 = 4
            End If
            If (_C3 < 4 And _C3 > -4) Then
                _C3 = 4
            End If
            If (_C2 < 4 And _C2 > -4) Then
                _C2 = 4
            End If
            If (_C1 < 4 And _C1 > -4) Then
                _C1 = 4
            End If
            ' Atlas is the last of the twenty-five checks. Like the T and C checks, it runs before
            ' its saturation call, so a 4 set here becomes the input to saturacionDiferenciaTotal
            ' in the next block.
            If (_atlas < 4 And _atlas > -4) Then
                _atlas = 4
            End If

            ' Saturation for T12 through Atlas happens here, after their ±4 floor. The value each
            ' call returns is what corregirValor later receives, so the floor is not reapplied to
            ' these results.
            _T12 = saturacionDiferenciaTotal(_T12)
            _T11 = saturacionDiferenciaTotal(_T11)
            _T10 = saturacionDiferenciaTotal(_T10)
            _T9 = saturacionDiferenciaTotal(_T9)
            _T8 = saturacionDiferenciaTotal(_T8)
            _T7 = saturacionDiferenciaTotal(_T7)
            _T6 = saturacionDiferenciaTotal(_T6)
            _T5 = saturacionDiferenciaTotal(_T5)
            _T4 = saturacionDiferenciaTotal(_T4)
            _T3 = saturacionDiferenciaTotal(_T3)
            _T2 = saturacionDiferenciaTotal(_T2)
            _T1 = saturacionDiferenciaTotal(_T1)
            _C7 = saturacionDiferenciaTotal(_C7)
            _C6 = saturacionDiferenciaTotal(_C6)
            _C5 = saturacionDiferenciaTotal(_C5)
            _C4 = saturacionDiferenciaTotal(_C4)
            _C3 = saturacionDiferenciaTotal(_C3)
            _C2 = saturacionDiferenciaTotal(_C2)
            _C1 = saturacionDiferenciaTotal(_C1)
            _atlas = saturacionDiferenciaTotal(_atlas)

            ' The 11-point bold font is used for the L and T labels. It is replaced by a 7-point
            ' font before the smaller C and AT rows.
            Dim fuente As New Font("Microsoft Sans Serif", 11, FontStyle.Bold)

            Dim pincel As New SolidBrush(Color.GreenYellow)

            Dim bmp As Bitmap
            ' New Bitmap(resource) builds a separate bitmap, so all drawing below changes only the
            ' returned copy, not the image held by My.Resources. The label colour chosen later
            ' must contrast with whichever background is loaded here.
            If fondoBlanco = False Then
                bmp = New Bitmap(My.Resources.total)
            Else
                bmp = New Bitmap(My.Resources.total_fondo_blanco)
            End If

            Dim pluma As New Pen(pincel, 8)


            Dim df As Graphics

            ' Every row and both legends are painted through df. It is disposed once, at the end,
            ' before the bitmap is returned.
            df = Graphics.FromImage(bmp)

            ' indiceY offsets bars and ajusteY offsets labels from each row's base y, so a bar
            ' sits 5 pixels below its label's top edge. For example, the L5 row has its labels at
            ' y 590 and its bar at y 595.
            Dim indiceY As Integer = 35
            Dim ajusteY As Integer = 30

            ' Label text is yellow on the standard background and black on the white one. This
            ' choice is repeated before every row because pincel is reassigned to the bar colour
            ' and then to green in between.
            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            ' Each row name is written twice. The first copy is at x 195, just right of where left
            ' bars end at 185. The second is at x 280, just left of where right bars start at 310,
            ' so text sits beside both possible bar origins.
            df.DrawString("L5", fuente, pincel, 195, 560 + ajusteY)
            df.DrawString("L5", fuente, pincel, 280, 560 + ajusteY)

            'mostramos linea de valor L5
            pincel = New SolidBrush(obtenerColor(L5))
            ' The bar colour comes from obtenerColor applied to the raw L5 parameter, not the
            ' scaled width. The pen is 9 wide, equal to the rectangle height. Because
            ' DrawRectangle centres the stroke on the outline, the result reads as a solid bar
            ' about 18 pixels tall rather than a hollow box.
            pluma = New Pen(pincel, 9)

            ' The side is chosen by esIZQ from the raw parameter, independently of the ±4 floor
            ' above. A reading whose scaled value was forced to +4 still goes to whichever side
            ' esIZQ picks for the original value.
            If esIZQ(L5) = True Then
                ' corregirValor gives the final width and is applied inside each branch, so both
                ' sides use the same adjusted value. Left bars grow leftward from a fixed right
                ' edge at x 185. With a final width of 52.5, Convert.ToInt64 rounds half to even
                ' to 52, and the rectangle spans x 133 to 185.
                _L5 = corregirValor(_L5)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_L5), 560 + indiceY, Convert.ToInt64(_L5), 9)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 9)
                ' The calibration marker is a fixed 4-pixel green block on the side opposite the
                ' bar, here at the right origin x 310. Each row therefore shows one coloured bar
                ' and one green marker.
                df.DrawRectangle(pluma, 310, 560 + indiceY, 4, 9)
            Else
                _L5 = corregirValor(_L5)
                ' Right bars start at x 310 and grow rightward, so the same 52.5 example spans 310
                ' to 362. Convert.ToInt64 throws on NaN or on values outside Long range; that
                ' lands in the Catch and yields Nothing for the whole image.
                df.DrawRectangle(pluma, 310, 560 + indiceY, Convert.ToInt64(_L5), 9)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 9)
                ' When the bar is on the right, the marker covers x 181 to 185. These are the last
                ' four pixels before the left bars' fixed end, mirroring the 310 marker of the
                ' other branch.
                df.DrawRectangle(pluma, 181, 560 + indiceY, 4, 9)
            End If

            ' From here each row repeats the L5 pattern with its own base y: label colour, two
            ' labels, bar colour from the raw parameter, side choice, bar, then opposite marker.
            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("L4", fuente, pincel, 195, 520 + ajusteY)
            df.DrawString("L4", fuente, pincel, 280, 520 + ajusteY)
            'mostramos linea de valor L4
            pincel = New SolidBrush(obtenerColor(L4))
            pluma = New Pen(pincel, 9)
            If esIZQ(L4) = True Then
                _L4 = corregirValor(_L4)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_L4), 520 + indiceY, Convert.ToInt64(_L4), 9)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 9)
                df.DrawRectangle(pluma, 310, 520 + indiceY, 4, 9)
            Else
                _L4 = corregirValor(_L4)
                df.DrawRectangle(pluma, 310, 520 + indiceY, Convert.ToInt64(_L4), 9)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 9)
                df.DrawRectangle(pluma, 181, 520 + indiceY, 4, 9)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            ' L3 and L1 add an extra 5 to both label and bar y, shifting only those rows down from
            ' their base value. When moving a row, keep the label and bar offsets equal or the bar
            ' no longer lines up with its text.
            df.DrawString("L3", fuente, pincel, 195, 480 + ajusteY + 5)
            df.DrawString("L3", fuente, pincel, 280, 480 + ajusteY + 5)
            'mostramos linea de valor L3
            pincel = New SolidBrush(obtenerColor(L3))
            pluma = New Pen(pincel, 9)
            If esIZQ(L3) = True Then
                _L3 = corregirValor(_L3)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_L3), 480 + indiceY + 5, Convert.ToInt64(_L3), 9)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 9)
                df.DrawRectangle(pluma, 310, 480 + indiceY + 5, 4, 9)
            Else
                _L3 = corregirValor(_L3)
                df.DrawRectangle(pluma, 310, 480 + indiceY + 5, Convert.ToInt64(_L3), 9)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 9)
                df.DrawRectangle(pluma, 181, 480 + indiceY + 5, 4, 9)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            ' L2's base y is 448, so its labels are at 478 and its bar at 483, between L1's bar at
            ' 450 and L3's bar at 520. Row bases are not evenly spaced, so positions must be read
            ' from these constants rather than computed.
            df.DrawString("L2", fuente, pincel, 195, 448 + ajusteY)
            df.DrawString("L2", fuente, pincel, 280, 448 + ajusteY)
            'mostramos linea de valor L2
            pincel = New SolidBrush(obtenerColor(L2))
            pluma = New Pen(pincel, 9)
            If esIZQ(L2) = True Then
                _L2 = corregirValor(_L2)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_L2), 448 + indiceY, Convert.ToInt64(_L2), 9)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 9)
                df.DrawRectangle(pluma, 310, 448 + indiceY, 4, 9)
            Else
                _L2 = corregirValor(_L2)
                df.DrawRectangle(pluma, 310, 448 + indiceY, Convert.ToInt64(_L2), 9)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 9)
                df.DrawRectangle(pluma, 181, 448 + indiceY, 4, 9)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("L1", fuente, pincel, 195, 410 + ajusteY + 5)
            df.DrawString("L1", fuente, pincel, 280, 410 + ajusteY + 5)
            'mostramos linea de valor L1
            pincel = New SolidBrush(obtenerColor(L1))
            pluma = New Pen(pincel, 9)
            If esIZQ(L1) = True Then
                _L1 = corregirValor(_L1)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_L1), 410 + indiceY + 5, Convert.ToInt64(_L1), 9)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 9)
                df.DrawRectangle(pluma, 310, 410 + indiceY + 5, 4, 9)
            Else
                _L1 = corregirValor(_L1)
                df.DrawRectangle(pluma, 310, 410 + indiceY + 5, Convert.ToInt64(_L1), 9)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 9)
                df.DrawRectangle(pluma, 181, 410 + indiceY + 5, 4, 9)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            ' Three-character T labels on the right start at x 270 instead of 280, so the wider
            ' text still ends before the right bars begin at 310.
            df.DrawString("T12", fuente, pincel, 195, 382 + ajusteY)
            df.DrawString("T12", fuente, pincel, 270, 382 + ajusteY)
            'mostramos linea de valor T12
            pincel = New SolidBrush(obtenerColor(T12))
            ' T12 and T11 use 8 for both pen width and rectangle height, one less than the L rows.
            ' Bar thickness keeps shrinking as rows go up the image.
            pluma = New Pen(pincel, 8)
            If esIZQ(T12) = True Then
                _T12 = corregirValor(_T12)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T12), 382 + indiceY, Convert.ToInt64(_T12), 8)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 8)
                df.DrawRectangle(pluma, 310, 382 + indiceY, 4, 8)
            Else
                _T12 = corregirValor(_T12)
                df.DrawRectangle(pluma, 310, 382 + indiceY, Convert.ToInt64(_T12), 8)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 8)
                df.DrawRectangle(pluma, 181, 382 + indiceY, 4, 8)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("T11", fuente, pincel, 195, 350 + ajusteY)
            df.DrawString("T11", fuente, pincel, 270, 350 + ajusteY)
            'mostramos linea de valor T11
            pincel = New SolidBrush(obtenerColor(T11))
            pluma = New Pen(pincel, 8)
            If esIZQ(T11) = True Then
                _T11 = corregirValor(_T11)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T11), 350 + indiceY, Convert.ToInt64(_T11), 8)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 8)
                df.DrawRectangle(pluma, 310, 350 + indiceY, 4, 8)
            Else
                _T11 = corregirValor(_T11)
                df.DrawRectangle(pluma, 310, 350 + indiceY, Convert.ToInt64(_T11), 8)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 8)
                df.DrawRectangle(pluma, 181, 350 + indiceY, 4, 8)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            ' T10 also moves its left label to x 192, three pixels left of the other rows, and its
            ' right label to 270. From T10 through T5, pen and height drop to 7.
            df.DrawString("T10", fuente, pincel, 192, 313 + ajusteY)
            df.DrawString("T10", fuente, pincel, 270, 313 + ajusteY)
            'mostramos linea de valor T10
            pincel = New SolidBrush(obtenerColor(T10))
            pluma = New Pen(pincel, 7)
            If esIZQ(T10) = True Then
                _T10 = corregirValor(_T10)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T10), 313 + indiceY, Convert.ToInt64(_T10), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 310, 313 + indiceY, 4, 7)
            Else
                _T10 = corregirValor(_T10)
                df.DrawRectangle(pluma, 310, 313 + indiceY, Convert.ToInt64(_T10), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 181, 313 + indiceY, 4, 7)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            ' Spacing between T rows shrinks towards the top: T12 to T11 is 32, T5 to T4 is 20, T2
            ' to T1 is 15. This matches the thinner bars used higher up.
            df.DrawString("T9", fuente, pincel, 195, 279 + ajusteY)
            df.DrawString("T9", fuente, pincel, 280, 279 + ajusteY)
            'mostramos linea de valor T9
            pincel = New SolidBrush(obtenerColor(T9))
            pluma = New Pen(pincel, 7)
            If esIZQ(T9) = True Then
                _T9 = corregirValor(_T9)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T9), 279 + indiceY, Convert.ToInt64(_T9), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 310, 279 + indiceY, 4, 7)
            Else
                _T9 = corregirValor(_T9)
                df.DrawRectangle(pluma, 310, 279 + indiceY, Convert.ToInt64(_T9), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 181, 279 + indiceY, 4, 7)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("T8", fuente, pincel, 195, 249 + ajusteY)
            df.DrawString("T8", fuente, pincel, 280, 249 + ajusteY)
            'mostramos linea de valor T8
            pincel = New SolidBrush(obtenerColor(T8))
            pluma = New Pen(pincel, 7)
            If esIZQ(T8) = True Then
                _T8 = corregirValor(_T8)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T8), 249 + indiceY, Convert.ToInt64(_T8), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 310, 249 + indiceY, 4, 7)
            Else
                _T8 = corregirValor(_T8)
                df.DrawRectangle(pluma, 310, 249 + indiceY, Convert.ToInt64(_T8), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 181, 249 + indiceY, 4, 7)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("T7", fuente, pincel, 195, 223 + ajusteY)
            df.DrawString("T7", fuente, pincel, 280, 223 + ajusteY)
            'mostramos linea de valor T7
            pincel = New SolidBrush(obtenerColor(T7))
            pluma = New Pen(pincel, 7)
            If esIZQ(T7) = True Then
                _T7 = corregirValor(_T7)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T7), 223 + indiceY, Convert.ToInt64(_T7), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 310, 223 + indiceY, 4, 7)
            Else
                _T7 = corregirValor(_T7)
                df.DrawRectangle(pluma, 310, 223 + indiceY, Convert.ToInt64(_T7), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 181, 223 + indiceY, 4, 7)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("T6", fuente, pincel, 195, 198 + ajusteY)
            df.DrawString("T6", fuente, pincel, 280, 198 + ajusteY)
            'mostramos linea de valor T6
            pincel = New SolidBrush(obtenerColor(T6))
            pluma = New Pen(pincel, 7)
            If esIZQ(T6) = True Then
                _T6 = corregirValor(_T6)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T6), 198 + indiceY, Convert.ToInt64(_T6), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 310, 198 + indiceY, 4, 7)
            Else
                _T6 = corregirValor(_T6)
                df.DrawRectangle(pluma, 310, 198 + indiceY, Convert.ToInt64(_T6), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 181, 198 + indiceY, 4, 7)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("T5", fuente, pincel, 195, 174 + ajusteY)
            df.DrawString("T5", fuente, pincel, 280, 174 + ajusteY)
            'mostramos linea de valor T5
            pincel = New SolidBrush(obtenerColor(T5))
            pluma = New Pen(pincel, 7)
            If esIZQ(T5) = True Then
                _T5 = corregirValor(_T5)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T5), 174 + indiceY, Convert.ToInt64(_T5), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 310, 174 + indiceY, 4, 7)
            Else
                _T5 = corregirValor(_T5)
                df.DrawRectangle(pluma, 310, 174 + indiceY, Convert.ToInt64(_T5), 7)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 7)
                df.DrawRectangle(pluma, 181, 174 + indiceY, 4, 7)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If


            df.DrawString("T4", fuente, pincel, 195, 154 + ajusteY)
            df.DrawString("T4", fuente, pincel, 280, 154 + ajusteY)
            'mostramos linea de valor T4
            pincel = New SolidBrush(obtenerColor(T4))
            ' T4 and T3 use 6 for both pen width and rectangle height.
            pluma = New Pen(pincel, 6)
            If esIZQ(T4) = True Then
                _T4 = corregirValor(_T4)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T4), 154 + indiceY, Convert.ToInt64(_T4), 6)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 6)
                df.DrawRectangle(pluma, 310, 154 + indiceY, 4, 6)
            Else
                _T4 = corregirValor(_T4)
                df.DrawRectangle(pluma, 310, 154 + indiceY, Convert.ToInt64(_T4), 6)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 6)
                df.DrawRectangle(pluma, 181, 154 + indiceY, 4, 6)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("T3", fuente, pincel, 195, 133 + ajusteY)
            df.DrawString("T3", fuente, pincel, 280, 133 + ajusteY)
            'mostramos linea de valor T3
            pincel = New SolidBrush(obtenerColor(T3))
            pluma = New Pen(pincel, 6)
            If esIZQ(T3) = True Then
                _T3 = corregirValor(_T3)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T3), 133 + indiceY, Convert.ToInt64(_T3), 6)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 6)
                df.DrawRectangle(pluma, 310, 133 + indiceY, 4, 6)
            Else
                _T3 = corregirValor(_T3)
                df.DrawRectangle(pluma, 310, 133 + indiceY, Convert.ToInt64(_T3), 6)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 6)
                df.DrawRectangle(pluma, 181, 133 + indiceY, 4, 6)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("T2", fuente, pincel, 195, 111 + ajusteY)
            df.DrawString("T2", fuente, pincel, 280, 111 + ajusteY)
            'mostramos linea de valor T2
            pincel = New SolidBrush(obtenerColor(T2))
            ' T2 uses 5 for both pen width and rectangle height.
            pluma = New Pen(pincel, 5)
            If esIZQ(T2) = True Then
                _T2 = corregirValor(_T2)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T2), 111 + indiceY, Convert.ToInt64(_T2), 5)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 5)
                df.DrawRectangle(pluma, 310, 111 + indiceY, 4, 5)
            Else
                _T2 = corregirValor(_T2)
                df.DrawRectangle(pluma, 310, 111 + indiceY, Convert.ToInt64(_T2), 5)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 5)
                df.DrawRectangle(pluma, 181, 111 + indiceY, 4, 5)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("T1", fuente, pincel, 195, 96 + ajusteY)
            df.DrawString("T1", fuente, pincel, 280, 96 + ajusteY)
            'mostramos linea de valor T1
            pincel = New SolidBrush(obtenerColor(T1))
            ' For T1 the pen narrows to 4 while the rectangle height stays 5, so pen and height
            ' are no longer equal as in the rows below. The stroke then spans roughly 9 pixels
            ' vertically.
            pluma = New Pen(pincel, 4)
            If esIZQ(T1) = True Then
                _T1 = corregirValor(_T1)
                df.DrawRectangle(pluma, 185 - Convert.ToInt64(_T1), 96 + indiceY, Convert.ToInt64(_T1), 5)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 310, 96 + indiceY, 4, 5)
            Else
                _T1 = corregirValor(_T1)
                df.DrawRectangle(pluma, 310, 96 + indiceY, Convert.ToInt64(_T1), 5)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 181, 96 + indiceY, 4, 5)
            End If

            ' The C1–C7 and AT rows use this 7-point bold font because their base rows are only
            ' about 10 pixels apart, for example C7 at 85 and C6 at 76.
            fuente = New Font("Microsoft Sans Serif", 7, FontStyle.Bold)

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            ' The C and AT labels move to x 197 on the left. Their bar rectangles start one pixel
            ' above the label base (84 versus 85 for C7) and are only 2 high, drawn with a 4-wide
            ' pen.
            df.DrawString("C7", fuente, pincel, 197, 85 + ajusteY)
            df.DrawString("C7", fuente, pincel, 280, 85 + ajusteY)
            'mostramos linea de valor C7
            pincel = New SolidBrush(obtenerColor(C7))
            pluma = New Pen(pincel, 4)
            If esIZQ(C7) = True Then
                _C7 = corregirValor(_C7)
                ' Left bars in the C and AT rows end at x 187 rather than 185, two pixels further
                ' right than the rows below. A width of 30 therefore spans 157 to 187.
                df.DrawRectangle(pluma, 187 - Convert.ToInt64(_C7), 84 + indiceY, Convert.ToInt64(_C7), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 310, 84 + indiceY, 4, 2)
            Else
                _C7 = corregirValor(_C7)
                df.DrawRectangle(pluma, 310, 84 + indiceY, Convert.ToInt64(_C7), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                ' The matching marker shifts as well, covering x 183 to 187, so it still ends
                ' where this row's left bars end.
                df.DrawRectangle(pluma, 183, 84 + indiceY, 4, 2)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("C6", fuente, pincel, 197, 76 + ajusteY)
            df.DrawString("C6", fuente, pincel, 280, 76 + ajusteY)
            'mostramos linea de valor C6
            pincel = New SolidBrush(obtenerColor(C6))
            pluma = New Pen(pincel, 4)
            If esIZQ(C6) = True Then
                _C6 = corregirValor(_C6)
                df.DrawRectangle(pluma, 187 - Convert.ToInt64(_C6), 75 + indiceY, Convert.ToInt64(_C6), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 310, 75 + indiceY, 4, 2)
            Else
                _C6 = corregirValor(_C6)
                df.DrawRectangle(pluma, 310, 75 + indiceY, Convert.ToInt64(_C6), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 183, 75 + indiceY, 4, 2)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("C5", fuente, pincel, 197, 66 + ajusteY)
            df.DrawString("C5", fuente, pincel, 280, 66 + ajusteY)
            'mostramos linea de valor C5
            pincel = New SolidBrush(obtenerColor(C5))
            pluma = New Pen(pincel, 4)
            If esIZQ(C5) = True Then
                _C5 = corregirValor(_C5)
                df.DrawRectangle(pluma, 187 - Convert.ToInt64(_C5), 65 + indiceY, Convert.ToInt64(_C5), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 310, 65 + indiceY, 4, 2)
            Else
                _C5 = corregirValor(_C5)
                df.DrawRectangle(pluma, 310, 65 + indiceY, Convert.ToInt64(_C5), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 183, 65 + indiceY, 4, 2)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If


            df.DrawString("C4", fuente, pincel, 197, 56 + ajusteY)
            df.DrawString("C4", fuente, pincel, 280, 56 + ajusteY)
            'mostramos linea de valor C4
            pincel = New SolidBrush(obtenerColor(C4))
            pluma = New Pen(pincel, 4)
            If esIZQ(C4) = True Then
                _C4 = corregirValor(_C4)
                df.DrawRectangle(pluma, 187 - Convert.ToInt64(_C4), 55 + indiceY, Convert.ToInt64(_C4), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 310, 55 + indiceY, 4, 2)
            Else
                _C4 = corregirValor(_C4)
                df.DrawRectangle(pluma, 310, 55 + indiceY, Convert.ToInt64(_C4), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 183, 55 + indiceY, 4, 2)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("C3", fuente, pincel, 197, 46 + ajusteY)
            df.DrawString("C3", fuente, pincel, 280, 46 + ajusteY)
            'mostramos linea de valor C3
            pincel = New SolidBrush(obtenerColor(C3))
            pluma = New Pen(pincel, 4)
            If esIZQ(C3) = True Then
                _C3 = corregirValor(_C3)
                df.DrawRectangle(pluma, 187 - Convert.ToInt64(_C3), 45 + indiceY, Convert.ToInt64(_C3), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 310, 45 + indiceY, 4, 2)
            Else
                _C3 = corregirValor(_C3)
                df.DrawRectangle(pluma, 310, 45 + indiceY, Convert.ToInt64(_C3), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 183, 45 + indiceY, 4, 2)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("C2", fuente, pincel, 197, 36 + ajusteY)
            df.DrawString("C2", fuente, pincel, 280, 36 + ajusteY)
            'mostramos linea de valor C2
            pincel = New SolidBrush(obtenerColor(C2))
            pluma = New Pen(pincel, 4)
            If esIZQ(C2) = True Then
                _C2 = corregirValor(_C2)
                df.DrawRectangle(pluma, 187 - Convert.ToInt64(_C2), 35 + indiceY, Convert.ToInt64(_C2), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 310, 35 + indiceY, 4, 2)
            Else
                _C2 = corregirValor(_C2)
                df.DrawRectangle(pluma, 310, 35 + indiceY, Convert.ToInt64(_C2), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 183, 35 + indiceY, 4, 2)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            df.DrawString("C1", fuente, pincel, 197, 26 + ajusteY)
            df.DrawString("C1", fuente, pincel, 280, 26 + ajusteY)
            'mostramos linea de valor C1
            pincel = New SolidBrush(obtenerColor(C1))
            pluma = New Pen(pincel, 4)
            If esIZQ(C1) = True Then
                _C1 = corregirValor(_C1)
                ' C1 follows the same geometry as C7 with base 25: its bar sits at y 60 and its
                ' labels at y 56.
                df.DrawRectangle(pluma, 187 - Convert.ToInt64(_C1), 25 + indiceY, Convert.ToInt64(_C1), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 310, 25 + indiceY, 4, 2)
            Else
                _C1 = corregirValor(_C1)
                df.DrawRectangle(pluma, 310, 25 + indiceY, Convert.ToInt64(_C1), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 183, 25 + indiceY, 4, 2)
            End If

            If fondoBlanco = False Then
                pincel = New SolidBrush(Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If

            ' AT is the top row. Its bar is at y 50 (15 plus indiceY 35) and its labels at y 46,
            ' just below the legends painted next.
            df.DrawString("AT", fuente, pincel, 197, 16 + ajusteY)
            df.DrawString("AT", fuente, pincel, 280, 16 + ajusteY)
            'mostramos linea de valor Atlas
            pincel = New SolidBrush(obtenerColor(Atlas))
            pluma = New Pen(pincel, 4)
            ' As in every row, side and colour come from the raw Atlas parameter. The width uses
            ' _atlas after scaling, the ±4 floor, saturation and corregirValor.
            If esIZQ(Atlas) = True Then
                _atlas = corregirValor(_atlas)
                df.DrawRectangle(pluma, 187 - Convert.ToInt64(_atlas), 15 + indiceY, Convert.ToInt64(_atlas), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 310, 15 + indiceY, 4, 2)
            Else
                _atlas = corregirValor(_atlas)
                df.DrawRectangle(pluma, 310, 15 + indiceY, Convert.ToInt64(_atlas), 2)
                'Calibracion
                pincel = New SolidBrush(Color.Green)
                pluma = New Pen(pincel, 4)
                df.DrawRectangle(pluma, 183, 15 + indiceY, 4, 2)
            End If

            ' The first legend has four 40-wide swatches at x 6, 56, 106 and 156, in green,
            ' yellow, orange and red. Each is drawn with a 9-wide pen around a 6-high rectangle,
            ' so it is roughly 15 pixels tall.
            pincel = New SolidBrush(Color.Green)
            pluma = New Pen(pincel, 9)
            df.DrawRectangle(pluma, 6, 8, 40, 6)
            pincel = New SolidBrush(Color.Yellow)
            pluma = New Pen(pincel, 9)
            df.DrawRectangle(pluma, 56, 8, 40, 6)
            pincel = New SolidBrush(Color.Orange)
            pluma = New Pen(pincel, 9)
            df.DrawRectangle(pluma, 106, 8, 40, 6)
            pincel = New SolidBrush(Color.Red)
            pluma = New Pen(pincel, 9)
            df.DrawRectangle(pluma, 156, 8, 40, 6)

            ' Legend captions come from the Recurso resource strings, so their text depends on the
            ' resource file. Each caption is placed over its swatch; for example, the first
            ' caption at x 8 sits inside the green swatch spanning 6 to 46.
            fuente = New Font("Arial", 7, FontStyle.Regular)
            pincel = New SolidBrush(Color.White)
            df.DrawString(My.Resources.Recurso.Verde, fuente, pincel, 8, 6)
            df.DrawString(My.Resources.Recurso.Naranja, fuente, pincel, 105, 6)
            df.DrawString(My.Resources.Recurso.Rojo, fuente, pincel, 158, 6)

            pincel = New SolidBrush(Color.Black)
            ' The caption on the yellow swatch is drawn in black and the other three in white.
            ' Changing the swatch colours means revisiting these brush choices.
            df.DrawString(My.Resources.Recurso.Amarillo, fuente, pincel, 59, 6)

            ' The second legend repeats the four colours 300 pixels to the right, from x 306 to
            ' 496. It is labelled with fixed numbers instead of resource strings.
            pincel = New SolidBrush(Color.Green)
            pluma = New Pen(pincel, 9)
            df.DrawRectangle(pluma, 306, 8, 40, 6)
            pincel = New SolidBrush(Color.Yellow)
            pluma = New Pen(pincel, 9)
            df.DrawRectangle(pluma, 356, 8, 40, 6)
            pincel = New SolidBrush(Color.Orange)
            pluma = New Pen(pincel, 9)
            df.DrawRectangle(pluma, 406, 8, 40, 6)
            pincel = New SolidBrush(Color.Red)
            pluma = New Pen(pincel, 9)
            df.DrawRectangle(pluma, 456, 8, 40, 6)

            fuente = New Font("Arial", 7, FontStyle.Regular)
            pincel = New SolidBrush(Color.White)
            ' The numbers are literal strings with a comma as decimal separator, so they do not
            ' follow the thread culture. 0,2 at x 318 sits on green, 0,7 at 415 on orange, and 1,0
            ' at 468 on red.
            df.DrawString("0,2", fuente, pincel, 318, 6)
            df.DrawString("0,7", fuente, pincel, 415, 6)
            df.DrawString("1,0", fuente, pincel, 468, 6)

            pincel = New SolidBrush(Color.Black)
            ' 0,4 lies on the yellow swatch and gets a black brush, like the yellow caption in the
            ' first legend.
            df.DrawString("0,4", fuente, pincel, 369, 6)

            ' Disposing the Graphics releases the drawing surface but leaves bmp intact. The
            ' bitmap itself is not disposed because it is handed to the caller.
            df.Dispose()
            ' The returned image has the background resource's dimensions, since the Bitmap was
            ' built from it. Drawing reaches about x 500 (second legend) and y 609 (L5 bar plus
            ' stroke). Anything past the image edge is clipped by GDI+ rather than raising an
            ' error.
            Return bmp
        Catch ex As Exception
            ' Any exception from scaling, the helper calls, resource loading, rounding or drawing
            ' ends here. It is reported only as a Nothing result, with no detail passed to the
            ' caller.
            Return Nothing
        End Try

    End Function
End Module
