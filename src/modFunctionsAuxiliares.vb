' Keeps running averages of readings for two sides and turns differences between two values into
' colors and a drawn picture. Three averaging functions each keep a circular buffer per side (20,
' 30 or 45 slots) in module arrays and index counters that persist between calls, so each call
' both stores a reading and returns that side's new mean. obtenerColor maps a difference's
' magnitude to a color band. dibujarFosas paints two values, a colored bar for their difference
' and two color legends onto a bitmap, relying on esIZQ for the sign and corregirValor for the
' magnitude.
Partial Module modFunctions

    ''' <summary>
    ''' Stores nuevaTemperatura in a 20-slot circular buffer and returns the mean of that side's
    ''' nonzero slots, rounded to 3 decimals. Row 0 and contArrayEstabilizadorIZQ serve tempIZQ =
    ''' True, and row 1 and contArrayEstabilizadorDER serve False, so the two sides never mix.
    ''' </summary>
    Function obtenerBufferTemp(tempIZQ As Boolean, nuevaTemperatura As Double) As Double
        Dim intAlmacenamiento As Integer
        Dim sumaTotal As Double = 0
        Dim cont As Integer = 0

        If tempIZQ Then
            intAlmacenamiento = 0
            arrayEstabilizarTemperaturas(intAlmacenamiento, contArrayEstabilizadorIZQ) = nuevaTemperatura
            ' The counter points at the next slot to overwrite and wraps from 19 to 0, so the 21st
            ' reading replaces the first and the mean covers at most the last 20 calls.
            If contArrayEstabilizadorIZQ < 19 Then
                contArrayEstabilizadorIZQ += 1
            Else
                contArrayEstabilizadorIZQ = 0
            End If
        Else
            intAlmacenamiento = 1
            arrayEstabilizarTemperaturas(intAlmacenamiento, contArrayEstabilizadorDER) = nuevaTemperatura
            If contArrayEstabilizadorDER < 19 Then
                contArrayEstabilizadorDER += 1
            Else
                contArrayEstabilizadorDER = 0
            End If
        End If

        ' Slots holding exactly 0 count as empty and are left out of both sum and count, so
        ' unfilled slots do not pull the mean down, and a genuine reading of 0 is never averaged
        ' in.
        For i As Integer = 0 To 19
            If arrayEstabilizarTemperaturas(intAlmacenamiento, i) <> 0 Then
                sumaTotal += arrayEstabilizarTemperaturas(intAlmacenamiento, i)
                cont += 1
            End If
        Next

        ' cont is 0 only when every slot in the row is 0, for example when the first call passes
        ' 0; callers then get 0 instead of the NaN that 0/0 would give.
        If cont = 0 Then
            Return 0
        Else
            ' Divides by the readings stored, so with only 5 readings of 36.0 the result is 36.0.
            sumaTotal = sumaTotal / cont
            Return Math.Round(sumaTotal, 3)
        End If

    End Function

    ''' <summary>
    ''' Same scheme as obtenerBufferTemp, but over 30 slots per side with its own _2 array and
    ''' counters and rounded to 4 decimals, so it smooths over a longer window independently of the
    ''' 20-slot buffer.
    ''' </summary>
    Function obtenerBufferTemp2(tempIZQ As Boolean, nuevaTemperatura As Double) As Double
        Dim intAlmacenamiento As Integer
        Dim sumaTotal As Double = 0
        Dim cont As Integer = 0

        If tempIZQ Then
            intAlmacenamiento = 0
            arrayEstabilizarTemperaturas_2(intAlmacenamiento, contArrayEstabilizadorIZQ_2) = nuevaTemperatura
            ' The wrap limit 29 and the loop bound below must change together; otherwise slots are
            ' written but never averaged, or averaged but never refreshed.
            If contArrayEstabilizadorIZQ_2 < 29 Then
                contArrayEstabilizadorIZQ_2 += 1
            Else
                contArrayEstabilizadorIZQ_2 = 0
            End If
        Else
            intAlmacenamiento = 1
            arrayEstabilizarTemperaturas_2(intAlmacenamiento, contArrayEstabilizadorDER_2) = nuevaTemperatura
            If contArrayEstabilizadorDER_2 < 29 Then
                contArrayEstabilizadorDER_2 += 1
            Else
                contArrayEstabilizadorDER_2 = 0
            End If
        End If

        ' Example: after 30 readings of 36.0, a reading of 36.3 overwrites one slot, and the mean
        ' becomes (29×36.0+36.3)/30 = 36.01.
        For i As Integer = 0 To 29
            If arrayEstabilizarTemperaturas_2(intAlmacenamiento, i) <> 0 Then
                sumaTotal += arrayEstabilizarTemperaturas_2(intAlmacenamiento, i)
                cont += 1
            End If
        Next

        If cont = 0 Then
            Return 0
        Else
            sumaTotal = sumaTotal / cont
            Return Math.Round(sumaTotal, 4)
        End If

    End Function

    ''' <summary>
    ''' 45-slot variant (indices 0 to 44) with its own _3 array and counters, rounded to 4 decimals;
    ''' feeding one reading to all three functions gives averages over three different window
    ''' lengths.
    ''' </summary>
    Function obtenerBufferTemp3(tempIZQ As Boolean, nuevaTemperatura As Double) As Double
        Dim intAlmacenamiento As Integer
        Dim sumaTotal As Double = 0
        Dim cont As Integer = 0

        If tempIZQ Then
            intAlmacenamiento = 0
            arrayEstabilizarTemperaturas_3(intAlmacenamiento, contArrayEstabilizadorIZQ_3) = nuevaTemperatura
            If contArrayEstabilizadorIZQ_3 < 44 Then
                contArrayEstabilizadorIZQ_3 += 1
            Else
                contArrayEstabilizadorIZQ_3 = 0
            End If
        Else
            intAlmacenamiento = 1
            arrayEstabilizarTemperaturas_3(intAlmacenamiento, contArrayEstabilizadorDER_3) = nuevaTemperatura
            If contArrayEstabilizadorDER_3 < 44 Then
                contArrayEstabilizadorDER_3 += 1
            Else
                contArrayEstabilizadorDER_3 = 0
            End If
        End If

        For i As Integer = 0 To 44
            If arrayEstabilizarTemperaturas_3(intAlmacenamiento, i) <> 0 Then
                sumaTotal += arrayEstabilizarTemperaturas_3(intAlmacenamiento, i)
                cont += 1
            End If
        Next

        If cont = 0 Then
            Return 0
        Else
            sumaTotal = sumaTotal / cont
            Return Math.Round(sumaTotal, 4)
        End If

    End Function

    ''' <summary>
    ''' Drops the sign and picks a band: up to 0.2 is Green, up to 0.4 Yellow, up to 0.7 Orange, and
    ''' anything larger Red. For example, -0.3 becomes 0.3 and returns Yellow.
    ''' </summary>
    Function obtenerColor(difTemperaturas As Double) As Color
        Dim resultado As Color

        If difTemperaturas <= 0 Then
            difTemperaturas *= -1
        End If
        ' A NaN input fails every comparison and falls through to Red.
        If difTemperaturas >= 0 And difTemperaturas <= 0.2 Then
            resultado = Color.Green
        ElseIf difTemperaturas > 0.2 And difTemperaturas <= 0.4 Then
            resultado = Color.Yellow
        ElseIf difTemperaturas > 0.4 And difTemperaturas <= 0.7 Then
            resultado = Color.Orange
        Else
            resultado = Color.Red
        End If

        Return resultado
    End Function

    Function esIZQ(Valor As Double) As Boolean
        'Retorna true si es negativo
        'Retorna false si es positivo o cero
        If Valor >= 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' For every input this gives the same result as Math.Abs: negatives flip sign, and 0 and
    ''' positives come back unchanged.
    ''' </summary>
    Function corregirValor(Valor As Double) As Double
        If Valor <= 0 Then
            Return Math.Abs(Valor)
        Else
            Return Valor
        End If
    End Function

    ''' <summary>
    ''' Valor is turned into text with a dot for its decimal point, whatever the current culture.
    ''' </summary>
    Function obtenerFloatSQL(Valor As Double) As String
        Return Valor.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Draws fosaIZQ and fosaDER on a new bitmap copied from a background resource and returns it
    ''' to the caller. fondoBlanco picks the white background and overrides grafLineas, which
    ''' otherwise chooses between the other two. With soloIZQ = True, only the first value and the
    ''' legends are drawn.
    ''' </summary>
    Function dibujarFosas(grafLineas As Boolean, fosaIZQ As Double, fosaDER As Double, soloIZQ As Boolean, fondoBlanco As Boolean) As Image
        Try
            Dim fnt As Font
            Dim br As SolidBrush
            Dim img As Bitmap
            Dim g As Graphics
            Dim cw As Pen
            Dim altura As Double
            Dim difFosas As Double
            fnt = New Font("Microsoft Sans Serif", 26)
            br = New SolidBrush(Color.Red)
            If fondoBlanco Then
                img = New Bitmap(My.Resources.cervical_fondo_blanco)
            Else
                If grafLineas = False Then
                    img = New Bitmap(My.Resources.cervical)
                Else
                    img = New Bitmap(My.Resources.cervical_negro)
                End If
            End If
            cw = New Pen(br, 10)
            ' altura keeps the sign to set the bar's direction, at 80 pixels per unit of
            ' difference, while difFosas is reduced to its magnitude for picking the color.
            difFosas = fosaIZQ - fosaDER
            altura = difFosas * 80
            If difFosas < 0 Then
                difFosas = corregirValor(difFosas)
            End If
            g = Graphics.FromImage(img)
            g.DrawString(FormatNumber(fosaIZQ, 1), fnt, br, 10, 40)
            If soloIZQ = False Then
                g.DrawString(FormatNumber(fosaDER, 1), fnt, br, 450, 40)
                ' These bands use 0.3, 0.5 and 0.8 and OrangeRed, unlike obtenerColor. For
                ' example, fosaIZQ 37.0 and fosaDER 36.5 give difFosas 0.5, a yellow pen and
                ' altura 40.
                If difFosas >= 0 And difFosas <= 0.3 Then
                    'Verde
                    br = New SolidBrush(Color.Green)
                ElseIf difFosas > 0.3 And difFosas <= 0.5 Then
                    'Amarillo
                    br = New SolidBrush(Color.Yellow)
                ElseIf difFosas > 0.5 And difFosas <= 0.8 Then
                    'Naranja
                    br = New SolidBrush(Color.OrangeRed)
                Else
                    'Rojo
                    br = New SolidBrush(Color.Red)
                End If
                cw = New Pen(br, 20)
                ' A negative altura means fosaIZQ is smaller, so the bar grows leftward with its
                ' right edge fixed at x = 200, and the green zero marker sits at x = 340. A
                ' positive altura starts the bar at x = 340 and grows rightward, with the marker
                ' at x = 195.
                If esIZQ(altura) Then
                    altura = corregirValor(altura)
                    ' Equal values give altura 0, so neither a bar nor a zero marker is drawn.
                    If altura <> 0 Then
                        ' The bar is capped at 160 pixels, which a difference of 2.0 already
                        ' reaches, so any larger difference draws the same full-length bar.
                        If altura > 160 Then
                            altura = 160
                        End If
                        g.DrawRectangle(cw, 200 - CLng(altura), 95, CLng(altura), 15)
                        'marcador 0
                        br = New SolidBrush(Color.Green)
                        cw = New Pen(br, 20)
                        g.DrawRectangle(cw, 340, 95, 5, 15)
                    End If
                Else
                    If altura <> 0 Then
                        If altura > 160 Then
                            altura = 160
                        End If
                        g.DrawRectangle(cw, 340, 95, CLng(altura), 15)
                        'marcador 0
                        br = New SolidBrush(Color.Green)
                        cw = New Pen(br, 20)
                        g.DrawRectangle(cw, 195, 95, 5, 15)
                    End If
                End If
            End If

            'rectangulo superior izquierdo
            br = New SolidBrush(Color.Green)
            ' Two legends of four 40-pixel chips, green through red, are drawn along the top: the
            ' left one starts at x = 6 and the right one at x = 306, with each chip 50 pixels from
            ' the next.
            cw = New Pen(br, 9)
            g.DrawRectangle(cw, 6, 8, 40, 6)

            'rectangulo superior izquierdo
            br = New SolidBrush(Color.Yellow)
            cw = New Pen(br, 9)
            g.DrawRectangle(cw, 56, 8, 40, 6)

            br = New SolidBrush(Color.Orange)
            cw = New Pen(br, 9)
            g.DrawRectangle(cw, 106, 8, 40, 6)

            'rectangulo superior derecho
            br = New SolidBrush(Color.Red)
            cw = New Pen(br, 9)
            g.DrawRectangle(cw, 156, 8, 40, 6)

            'textos
            fnt = New Font("Arial", 7, FontStyle.Regular)
            br = New SolidBrush(Color.White)
            ' The left legend's labels come from the Recurso resource strings and are drawn in
            ' white, except the yellow chip's label, which is drawn in black.
            g.DrawString(My.Resources.Recurso.Verde, fnt, br, 8, 6)
            g.DrawString(My.Resources.Recurso.Naranja, fnt, br, 105, 6)
            g.DrawString(My.Resources.Recurso.Rojo, fnt, br, 158, 6)

            br = New SolidBrush(Color.Black)
            g.DrawString(My.Resources.Recurso.Amarillo, fnt, br, 59, 6)

            'rectangulo superior izquierdo
            br = New SolidBrush(Color.Green)
            cw = New Pen(br, 9)
            g.DrawRectangle(cw, 306, 8, 40, 6)

            'rectangulo superior izquierdo
            br = New SolidBrush(Color.Yellow)
            cw = New Pen(br, 9)
            g.DrawRectangle(cw, 356, 8, 40, 6)

            br = New SolidBrush(Color.Orange)
            cw = New Pen(br, 9)
            g.DrawRectangle(cw, 406, 8, 40, 6)

            'rectangulo superior derecho
            br = New SolidBrush(Color.Red)
            cw = New Pen(br, 9)
            g.DrawRectangle(cw, 456, 8, 40, 6)

            'textos
            fnt = New Font("Arial", 7, FontStyle.Regular)
            br = New SolidBrush(Color.White)
            ' The right legend's numbers are fixed strings with a comma as decimal separator, so
            ' they do not follow the current culture.
            g.DrawString("0,2", fnt, br, 318, 6)
            g.DrawString("0,7", fnt, br, 415, 6)
            g.DrawString("1,0", fnt, br, 468, 6)

            br = New SolidBrush(Color.Black)
            g.DrawString("0,4", fnt, br, 369, 6)

            ' Only the Graphics is disposed here, because img is the result and must stay usable
            ' by the caller.
            g.Dispose()
            Return img

        Catch ex As Exception
            ' Any exception while loading a resource or drawing returns Nothing, so callers must
            ' check the result before using it.
            Return Nothing
        End Try
    End Function

End Module
