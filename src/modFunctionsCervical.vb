Partial Module modFunctions

    ''' <summary>
    ''' Rows run from C7 at y 350 up to C1 at y 87. Each row prints its side values at x 10 (_I) and
    ''' x 480 (_D).
    ''' </summary>
    Function dibujarLecturasCervical_1(ByVal T1 As Double, ByVal C7 As Double, ByVal C6 As Double, ByVal C5 As Double, ByVal C4 As Double, ByVal C3 As Double, ByVal C2 As Double, ByVal C1 As Double, ByVal Atlas As Double,
                                         ByVal T1_I As Double, ByVal T1_D As Double, ByVal C7_I As Double, ByVal C7_D As Double, ByVal C6_I As Double, ByVal C6_D As Double, ByVal C5_I As Double, ByVal C5_D As Double, ByVal C4_I As Double, ByVal C4_D As Double, ByVal C3_I As Double, ByVal C3_D As Double, ByVal C2_I As Double, ByVal C2_D As Double, ByVal C1_I As Double, ByVal C1_D As Double, ByVal Atlas_I As Double, ByVal Atlas_D As Double, ByVal fondoBlanco As Boolean) As Image

        Dim valorT1 As Double
        Dim valorC7 As Double
        Dim valorC6 As Double
        Dim valorC5 As Double
        Dim valorC4 As Double
        Dim valorC3 As Double
        Dim valorC2 As Double
        Dim valorC1 As Double

        Try

            '1-DESVIOTIZAR VALORES
            valorT1 = T1 * grafPropCervical
            valorC7 = C7 * grafPropCervical
            valorC6 = C6 * grafPropCervical
            valorC5 = C5 * grafPropCervical
            valorC4 = C4 * grafPropCervical
            valorC3 = C3 * grafPropCervical
            valorC2 = C2 * grafPropCervical
            valorC1 = C1 * grafPropCervical

            '2-APLICAR FACTOR CORRECTOR
            saturacionDiferenciaCervical(valorT1)
            ' Each row keeps the value returned by saturacionDiferenciaCervical, and only that
            ' returned value reaches the drawing code.
            valorC7 = saturacionDiferenciaCervical(valorC7)
            valorC6 = saturacionDiferenciaCervical(valorC6)
            valorC5 = saturacionDiferenciaCervical(valorC5)
            valorC4 = saturacionDiferenciaCervical(valorC4)
            valorC3 = saturacionDiferenciaCervical(valorC3)
            valorC2 = saturacionDiferenciaCervical(valorC2)
            valorC1 = saturacionDiferenciaCervical(valorC1)

            'CERTIFICAR VALORES MINIMOS DE GRAFICADO
            If (valorC7 < 4 And valorC7 > -4) Then
                valorC7 = 4
            End If
            If (valorC6 < 4 And valorC6 > -4) Then
                valorC6 = 4
            End If
            If (valorC5 < 4 And valorC5 > -4) Then
                valorC5 = 4
            End If
            If (valorC4 < 4 And valorC4 > -4) Then
                valorC4 = 4
            End If
            If (valorC3 < 4 And valorC3 > -4) Then
                valorC3 = 4
            End If
            If (valorC2 < 4 And valorC2 > -4) Then
                valorC2 = 4
            End If
            If (valorC1 < 4 And valorC1 > -4) Then
                valorC1 = 4
            End If

            'DECLARACIONES
            Dim fuente As New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            Dim brocha As New SolidBrush(Color.GreenYellow)
            Dim brochaDatos As New SolidBrush(Color.Yellow)
            Dim b As Bitmap
            ' The background choice also sets the side value colour: yellow on the dark image and
            ' black on the white one, so the numbers stay readable.
            If Not fondoBlanco Then
                b = New Bitmap(My.Resources.cervical) ''CREA OBJETO BITMAP, BASADO EN UNA IMAGEN
                brochaDatos = New SolidBrush(Color.Yellow)
            Else
                b = New Bitmap(My.Resources.cervical_fondo_blanco) ''CREA OBJETO BITMAP, BASADO EN UNA IMAGEN
                brochaDatos = New SolidBrush(Color.Black)
            End If
            Dim g As Graphics
            Dim pluma As New Pen(brocha, 12)
            g = Graphics.FromImage(b)

            ' Vertebra labels use orange-red on the dark image and black on the white one. This
            ' choice is repeated before every row because brocha is reassigned for the bars.
            If Not fondoBlanco Then
                brocha = New SolidBrush(Color.OrangeRed)
            Else
                brocha = New SolidBrush(Color.Black)
            End If
            ' The label is printed twice inside the gap between the bars: once just right of the
            ' left bar's end at 190 and once just left of the right bar's start at 350.
            g.DrawString("C7", fuente, brocha, 200, 350)
            g.DrawString("C7", fuente, brocha, 310, 350)
            ' Side values are rounded to two decimals and turned into text by Visual Basic's
            ' implicit conversion, which uses the current culture's decimal separator.
            g.DrawString(Math.Round(C7_I, 2), fuente, brochaDatos, 10, 350)
            g.DrawString(Math.Round(C7_D, 2), fuente, brochaDatos, 480, 350)

            'PROGRAMACION DE GRAFICAS
            brocha = New SolidBrush(obtenerColor(C7)) : pluma = New Pen(brocha, 10)      'coloca en brocha y pluma la referencia de color del dato

            ' Side and colour follow the raw reading C7, not the scaled value. A left bar ends at
            ' x 190 and grows leftwards (x = 190 - length). A right bar starts at x 350 and grows
            ' rightwards. The green 4 px mark is drawn at the other side's starting point.
            If esIZQ(C7) Then
                valorC7 = Math.Abs(valorC7)
                ' The 10 px pen is centred on the outline, so the painted block reaches about 5 px
                ' past each edge. A 42 by 10 rectangle covers about 52 by 20 px, and the minimum
                ' length of 4 still paints about 14 px.
                g.DrawRectangle(pluma, 190 - Convert.ToInt64(valorC7), 354, Convert.ToInt64(valorC7), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 350, 354, 4, 10)        'grafica línea de offset
            Else
                valorC7 = Math.Abs(valorC7)
                g.DrawRectangle(pluma, 350, 354, Convert.ToInt64(valorC7), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 186, 354, 4, 10)        'grafica línea de offset
            End If

            If Not fondoBlanco Then
                brocha = New SolidBrush(Color.OrangeRed)
            Else
                brocha = New SolidBrush(Color.Black)
            End If
            g.DrawString("C6", fuente, brocha, 200, 310)
            g.DrawString("C6", fuente, brocha, 310, 310)
            g.DrawString(Math.Round(C6_I, 2), fuente, brochaDatos, 10, 310)
            g.DrawString(Math.Round(C6_D, 2), fuente, brochaDatos, 480, 310)

            'PROGRAMACION DE GRAFICAS
            brocha = New SolidBrush(obtenerColor(C6)) : pluma = New Pen(brocha, 10)      'coloca en brocha y pluma la referencia de color del dato

            If esIZQ(C6) Then
                valorC6 = Math.Abs(valorC6)
                g.DrawRectangle(pluma, 190 - Convert.ToInt64(valorC6), 315, Convert.ToInt64(valorC6), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 350, 315, 4, 10)        'grafica línea de offset
            Else
                valorC6 = Math.Abs(valorC6)
                g.DrawRectangle(pluma, 350, 315, Convert.ToInt64(valorC6), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 186, 315, 4, 10)        'grafica línea de offset
            End If


            If Not fondoBlanco Then
                brocha = New SolidBrush(Color.OrangeRed)
            Else
                brocha = New SolidBrush(Color.Black)
            End If
            g.DrawString("C5", fuente, brocha, 200, 270)
            g.DrawString("C5", fuente, brocha, 310, 270)
            g.DrawString(Math.Round(C5_I, 2), fuente, brochaDatos, 10, 270)
            g.DrawString(Math.Round(C5_D, 2), fuente, brochaDatos, 480, 270)


            'PROGRAMACION DE GRAFICAS
            brocha = New SolidBrush(obtenerColor(C5)) : pluma = New Pen(brocha, 10)      'coloca en brocha y pluma la referencia de color del dato

            If esIZQ(C5) Then
                valorC5 = Math.Abs(valorC5)
                g.DrawRectangle(pluma, 190 - Convert.ToInt64(valorC5), 274, Convert.ToInt64(valorC5), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 350, 274, 4, 10)        'grafica línea de offset
            Else
                valorC5 = Math.Abs(valorC5)
                g.DrawRectangle(pluma, 350, 274, Convert.ToInt64(valorC5), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 186, 274, 4, 10)        'grafica línea de offset
            End If


            If Not fondoBlanco Then
                brocha = New SolidBrush(Color.OrangeRed)
            Else
                brocha = New SolidBrush(Color.Black)
            End If
            g.DrawString("C4", fuente, brocha, 200, 222)
            g.DrawString("C4", fuente, brocha, 310, 222)
            g.DrawString(Math.Round(C4_I, 2), fuente, brochaDatos, 10, 222)
            g.DrawString(Math.Round(C4_D, 2), fuente, brochaDatos, 480, 222)


            'PROGRAMACION DE GRAFICAS
            brocha = New SolidBrush(obtenerColor(C4)) : pluma = New Pen(brocha, 10)      'coloca en brocha y pluma la referencia de color del dato

            If esIZQ(C4) Then
                ' For C4 the left bar length is whatever corregirValor returns. It is used both as
                ' the width and as the offset back from x 190.
                valorC4 = corregirValor(valorC4)
                g.DrawRectangle(pluma, 190 - Convert.ToInt64(valorC4), 226, Convert.ToInt64(valorC4), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 350, 226, 4, 10)        'grafica línea de offset
            Else
                valorC4 = Math.Abs(valorC4)
                g.DrawRectangle(pluma, 350, 226, Convert.ToInt64(valorC4), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 186, 226, 4, 10)        'grafica línea de offset
            End If


            If Not fondoBlanco Then
                brocha = New SolidBrush(Color.OrangeRed)
            Else
                brocha = New SolidBrush(Color.Black)
            End If
            g.DrawString("C3", fuente, brocha, 200, 177)
            g.DrawString("C3", fuente, brocha, 310, 177)
            g.DrawString(Math.Round(C3_I, 2), fuente, brochaDatos, 10, 177)
            g.DrawString(Math.Round(C3_D, 2), fuente, brochaDatos, 480, 177)


            'PROGRAMACION DE GRAFICAS
            brocha = New SolidBrush(obtenerColor(C3)) : pluma = New Pen(brocha, 10)      'coloca en brocha y pluma la referencia de color del dato

            If esIZQ(C3) Then
                valorC3 = Math.Abs(valorC3)
                g.DrawRectangle(pluma, 190 - Convert.ToInt64(valorC3), 184, Convert.ToInt64(valorC3), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 350, 184, 4, 10)        'grafica línea de offset
            Else
                valorC3 = Math.Abs(valorC3)
                g.DrawRectangle(pluma, 350, 184, Convert.ToInt64(valorC3), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 186, 184, 4, 10)        'grafica línea de offset
            End If


            If Not fondoBlanco Then
                brocha = New SolidBrush(Color.OrangeRed)
            Else
                brocha = New SolidBrush(Color.Black)
            End If
            g.DrawString("C2", fuente, brocha, 200, 130)
            g.DrawString("C2", fuente, brocha, 310, 130)
            g.DrawString(Math.Round(C2_I, 2), fuente, brochaDatos, 10, 130)
            g.DrawString(Math.Round(C2_D, 2), fuente, brochaDatos, 480, 130)


            'PROGRAMACION DE GRAFICAS
            brocha = New SolidBrush(obtenerColor(C2)) : pluma = New Pen(brocha, 10)      'coloca en brocha y pluma la referencia de color del dato

            If esIZQ(C2) Then
                valorC2 = Math.Abs(valorC2)
                g.DrawRectangle(pluma, 190 - Convert.ToInt64(valorC2), 134, Convert.ToInt64(valorC2), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 350, 134, 4, 10)        'grafica línea de offset
            Else
                valorC2 = Math.Abs(valorC2)
                g.DrawRectangle(pluma, 350, 134, Convert.ToInt64(valorC2), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 186, 134, 4, 10)        'grafica línea de offset
            End If


            If Not fondoBlanco Then
                brocha = New SolidBrush(Color.OrangeRed)
            Else
                brocha = New SolidBrush(Color.Black)
            End If
            g.DrawString("C1", fuente, brocha, 200, 87)
            g.DrawString("C1", fuente, brocha, 310, 87)
            g.DrawString(Math.Round(C1_I, 2), fuente, brochaDatos, 10, 87)
            g.DrawString(Math.Round(C1_D, 2), fuente, brochaDatos, 480, 87)


            'PROGRAMACION DE GRAFICAS
            brocha = New SolidBrush(obtenerColor(C1)) : pluma = New Pen(brocha, 10)      'coloca en brocha y pluma la referencia de color del dato
            If esIZQ(C1) Then
                valorC1 = Math.Abs(valorC1)
                g.DrawRectangle(pluma, 190 - Convert.ToInt64(valorC1), 94, Convert.ToInt64(valorC1), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 350, 94, 4, 10)        'grafica línea de offset
            Else
                valorC1 = Math.Abs(valorC1)
                g.DrawRectangle(pluma, 350, 94, Convert.ToInt64(valorC1), 10)             'grafica valor
                brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 10)     'SE ESPECIFICA QUE EN LA ON LINE DEBE DIBUJAR UN VALOR INTEGER, LUEGO DEBE SER COVERTIDO
                g.DrawRectangle(pluma, 186, 94, 4, 10)        'grafica línea de offset
            End If

            'LEYENDAS TABLA 1
            brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 9)
            ' Key swatches are 40 px wide and 50 px apart, in the order green, yellow, orange,
            ' red. The second key repeats the same layout from x 306.
            g.DrawRectangle(pluma, 6, 8, 40, 6)

            brocha = New SolidBrush(System.Drawing.Color.Yellow) : pluma = New Pen(brocha, 9)
            g.DrawRectangle(pluma, 56, 8, 40, 6)

            brocha = New SolidBrush(System.Drawing.Color.Orange) : pluma = New Pen(brocha, 9)
            g.DrawRectangle(pluma, 106, 8, 40, 6)

            brocha = New SolidBrush(System.Drawing.Color.Red) : pluma = New Pen(brocha, 9)
            g.DrawRectangle(pluma, 156, 8, 40, 6)

            fuente = New Font("Arial", 7, FontStyle.Regular)

            ' Text is white on the green, orange and red swatches and black on the yellow one,
            ' whatever fondoBlanco is, because each swatch supplies its own background.
            brocha = New SolidBrush(System.Drawing.Color.White)
            g.DrawString(My.Resources.Recurso.Verde, fuente, brocha, 8, 6)
            g.DrawString(My.Resources.Recurso.Naranja, fuente, brocha, 105, 6)
            g.DrawString(My.Resources.Recurso.Rojo, fuente, brocha, 158, 6)

            brocha = New SolidBrush(System.Drawing.Color.Black)
            g.DrawString(My.Resources.Recurso.Amarillo, fuente, brocha, 59, 6)


            'LEYENDAS TABLA 2
            brocha = New SolidBrush(System.Drawing.Color.Green) : pluma = New Pen(brocha, 9)
            g.DrawRectangle(pluma, 306, 8, 40, 6)

            brocha = New SolidBrush(System.Drawing.Color.Yellow) : pluma = New Pen(brocha, 9)
            g.DrawRectangle(pluma, 356, 8, 40, 6)

            brocha = New SolidBrush(System.Drawing.Color.Orange) : pluma = New Pen(brocha, 9)
            g.DrawRectangle(pluma, 406, 8, 40, 6)

            brocha = New SolidBrush(System.Drawing.Color.Red) : pluma = New Pen(brocha, 9)
            g.DrawRectangle(pluma, 456, 8, 40, 6)

            fuente = New Font("Arial", 7, FontStyle.Regular)

            brocha = New SolidBrush(System.Drawing.Color.White)
            ' Swatch labels are fixed strings with a comma separator. Unlike the side values, they
            ' do not follow the current culture.
            g.DrawString("0,2", fuente, brocha, 318, 6)
            g.DrawString("0,7", fuente, brocha, 415, 6)
            g.DrawString("1,0", fuente, brocha, 468, 6)


            brocha = New SolidBrush(System.Drawing.Color.Black)
            g.DrawString("0,4", fuente, brocha, 369, 6)
            g.Dispose()

            ' The caller receives the bitmap and is responsible for it.
            Return b    '>TERMINO DE GENERAR OBJETO BITMAP

        Catch ex As Exception
            ' Any exception, including OverflowException from Convert.ToInt64 on a NaN or
            ' out-of-range length, yields Nothing rather than a partial chart. Callers must check
            ' for Nothing before showing or saving the result.
            Return Nothing
        End Try

    End Function


End Module
