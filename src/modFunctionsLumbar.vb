' Renders a lumbar spine reading chart as a bitmap. Six per-vertebra values (S1, then L5 up to L1)
' and a left and right reading for each are painted over a background image that fondoBlanco
' chooses. Each vertebra row gets its name twice near the centre, its two side readings as rounded
' text at the outer edges, and a coloured bar whose length comes from the scaled value and whose
' side comes from esIZQ. Scaling, saturation, colour and side come from grafPropLumbar,
' saturacionDiferenciaLumbar, obtenerColor and esIZQ. Two colour-scale legends are then drawn
' along the top edge.
Imports System.Data.Odbc
Imports System.IO.Ports

Partial Module modFunctions
#Region "Variables"

#End Region

#Region "Dibujo de lecturas"

    ''' <summary>
    ''' Returns a new Bitmap that the caller owns, or Nothing if any step throws. Only the six
    ''' unsided values drive bar length, colour and side. The twelve _I/_D values are printed as
    ''' text rounded to two decimals and never affect the bars.
    ''' </summary>
    Public Function dibujarLecturasLumbar_1(ByVal S1 As Double, ByVal L5 As Double, ByVal L4 As Double, ByVal L3 As Double, ByVal L2 As Double, ByVal L1 As Double, ByVal S1_I As Double, ByVal S1_D As Double, ByVal L5_I As Double, ByVal L5_D As Double, ByVal L4_I As Double, ByVal L4_D As Double, ByVal L3_I As Double, ByVal L3_D As Double, ByVal L2_I As Double, ByVal L2_D As Double, ByVal L1_I As Double, ByVal L1_D As Double, ByVal fondoBlanco As Boolean) As Image
        Try
            Dim bmpRight As Bitmap
            Dim grpRight As Graphics
            Dim brPen As SolidBrush
            Dim gPen As Pen
            Dim fontCaption As System.Drawing.Font
            Dim brCaption As SolidBrush
            Dim brAmarillo As SolidBrush
            Dim E_S1 As Double
            Dim E_L5 As Double
            Dim E_L4 As Double
            Dim E_L3 As Double
            Dim E_L2 As Double
            Dim E_L1 As Double
            ' Bar lengths are in pixels. Each raw value is multiplied by the shared factor
            ' grafPropLumbar before saturacionDiferenciaLumbar is applied, so changing that factor
            ' rescales every bar at once.
            E_S1 = S1 * grafPropLumbar
            E_L5 = L5 * grafPropLumbar
            E_L4 = L4 * grafPropLumbar
            E_L3 = L3 * grafPropLumbar
            E_L2 = L2 * grafPropLumbar
            E_L1 = L1 * grafPropLumbar
            E_S1 = saturacionDiferenciaLumbar(E_S1)
            E_L5 = saturacionDiferenciaLumbar(E_L5)
            E_L4 = saturacionDiferenciaLumbar(E_L4)
            E_L3 = saturacionDiferenciaLumbar(E_L3)
            E_L2 = saturacionDiferenciaLumbar(E_L2)
            E_L1 = saturacionDiferenciaLumbar(E_L1)
            ' A length strictly between -4 and 4 becomes 4, which keeps a visible minimum bar. For
            ' example, -2.5 and 0 both become 4, while exactly -4 or 4 stays as it is. The sign is
            ' later dropped by Math.Abs, so the +4 set here does not choose a side.
            If E_S1 < 4 And E_S1 > -4 Then E_S1 = 4
            If E_L5 < 4 And E_L5 > -4 Then E_L5 = 4
            If E_L4 < 4 And E_L4 > -4 Then E_L4 = 4
            If E_L3 < 4 And E_L3 > -4 Then E_L3 = 4
            If E_L2 < 4 And E_L2 > -4 Then E_L2 = 4
            If E_L1 < 4 And E_L1 > -4 Then E_L1 = 4
            ' Row captions and readings share this 22-point bold font. It is replaced by a 7-point
            ' font only for the legends at the end.
            fontCaption = New System.Drawing.Font("Microsoft Sans Serif", 22, System.Drawing.FontStyle.Bold)
            brCaption = New SolidBrush(Color.White)
            brAmarillo = New SolidBrush(Color.Yellow)
            ' fondoBlanco picks both the background resource and the colour of the side readings:
            ' yellow with the Lumbar image, black with lumbar_fondo_blanco.
            If fondoBlanco = False Then
                bmpRight = New Bitmap(My.Resources.Lumbar)
                brAmarillo = New SolidBrush(Color.Yellow)
            Else
                bmpRight = New Bitmap(My.Resources.lumbar_fondo_blanco)
                brAmarillo = New SolidBrush(Color.Black)
            End If

            gPen = New Pen(brCaption, 20)
            ' All drawing goes onto this new Bitmap built from the resource image, not onto the
            ' resource object itself.
            grpRight = Graphics.FromImage(bmpRight)

            ' brCaption holds the vertebra caption colour, yellow or black. Its first value, white,
            ' served only the placeholder pen above.
            If fondoBlanco = False Then
                brCaption = New SolidBrush(Color.Yellow)
            Else
                brCaption = New SolidBrush(Color.Black)
            End If

            'S1
            grpRight.DrawString("S1", fontCaption, brCaption, 350, 515)
            ' Each name is drawn at x=350 and x=440, on either side of the centre. Rows stack
            ' upward from S1 at y=515 to L1 at y=137, and each row's bars sit 4 pixels below its
            ' caption's y.
            grpRight.DrawString("S1", fontCaption, brCaption, 440, 515)
            ' Math.Round returns a Double that is turned into text implicitly, so the decimal
            ' separator follows the current culture. Left readings sit at x=56 and right readings
            ' at x=706.
            grpRight.DrawString(Math.Round(S1_I, 2), fontCaption, brAmarillo, 56, 515)
            grpRight.DrawString(Math.Round(S1_D, 2), fontCaption, brAmarillo, 706, 515)

            ' Bar colour comes from the raw reading, not the scaled length, so neither saturation
            ' nor the minimum of 4 changes the colour.
            brPen = New SolidBrush(obtenerColor(S1))
            gPen = New Pen(brPen, 20)

            ' esIZQ is also given the raw reading and decides the side. The coloured bar goes on
            ' that side, and a short green marker 4 pixels wide goes on the other.
            If esIZQ(S1) = True Then
                E_S1 = Math.Abs(E_S1)
                ' Left bars end at x=320 and grow leftward. With a length of 30, the rectangle
                ' starts at 290 and spans 290 to 320. Convert.ToInt64 rounds half to even, so 30.5
                ' gives 30. The 20-pixel stroke is centred on an outline 18 pixels high, so the
                ' bar renders as a solid block.
                grpRight.DrawRectangle(gPen, 320 - Convert.ToInt64(E_S1), 519, Convert.ToInt64(E_S1), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                ' The green marker sits at x=500, where a right-hand bar would start, showing that
                ' side holds no bar.
                grpRight.DrawRectangle(gPen, 500, 519, 4, 18)
            Else
                E_S1 = Math.Abs(E_S1)
                ' Right bars start at x=500 and grow rightward by the same rounded length.
                grpRight.DrawRectangle(gPen, 500, 519, Convert.ToInt64(E_S1), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                ' The marker spans 316 to 320, the last 4 pixels of where a left bar would end.
                grpRight.DrawRectangle(gPen, 316, 519, 4, 18)
            End If

            'L5
            If fondoBlanco = False Then
                brCaption = New SolidBrush(Color.Yellow)
            Else
                brCaption = New SolidBrush(Color.Black)
            End If
            ' This row and the ones after it repeat the S1 steps with their own y values. Adding
            ' or moving a vertebra row means copying all four DrawString calls and both bar
            ' branches with matching coordinates.
            grpRight.DrawString("L5", fontCaption, brCaption, 350, 445)
            grpRight.DrawString("L5", fontCaption, brCaption, 440, 445)
            grpRight.DrawString(Math.Round(L5_I, 2), fontCaption, brAmarillo, 56, 445)
            grpRight.DrawString(Math.Round(L5_D, 2), fontCaption, brAmarillo, 706, 445)

            brPen = New SolidBrush(obtenerColor(L5))
            gPen = New Pen(brPen, 20)

            If esIZQ(L5) = True Then
                E_L5 = Math.Abs(E_L5)
                grpRight.DrawRectangle(gPen, 320 - Convert.ToInt64(E_L5), 449, Convert.ToInt64(E_L5), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                grpRight.DrawRectangle(gPen, 500, 449, 4, 18)
            Else
                E_L5 = Math.Abs(E_L5)
                grpRight.DrawRectangle(gPen, 500, 449, Convert.ToInt64(E_L5), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                grpRight.DrawRectangle(gPen, 316, 449, 4, 18)
            End If

            'L4
            If fondoBlanco = False Then
                brCaption = New SolidBrush(Color.Yellow)
            Else
                brCaption = New SolidBrush(Color.Black)
            End If
            grpRight.DrawString("L4", fontCaption, brCaption, 350, 380)
            grpRight.DrawString("L4", fontCaption, brCaption, 440, 380)
            grpRight.DrawString(Math.Round(L4_I, 2), fontCaption, brAmarillo, 56, 380)
            grpRight.DrawString(Math.Round(L4_D, 2), fontCaption, brAmarillo, 706, 380)

            brPen = New SolidBrush(obtenerColor(L4))
            gPen = New Pen(brPen, 20)

            If esIZQ(L4) = True Then
                E_L4 = Math.Abs(E_L4)
                grpRight.DrawRectangle(gPen, 320 - Convert.ToInt64(E_L4), 384, Convert.ToInt64(E_L4), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                grpRight.DrawRectangle(gPen, 500, 384, 4, 18)
            Else
                E_L4 = Math.Abs(E_L4)
                grpRight.DrawRectangle(gPen, 500, 384, Convert.ToInt64(E_L4), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                grpRight.DrawRectangle(gPen, 316, 384, 4, 18)
            End If

            'L3
            If fondoBlanco = False Then
                brCaption = New SolidBrush(Color.Yellow)
            Else
                brCaption = New SolidBrush(Color.Black)
            End If
            grpRight.DrawString("L3", fontCaption, brCaption, 350, 300)
            grpRight.DrawString("L3", fontCaption, brCaption, 440, 300)
            grpRight.DrawString(Math.Round(L3_I, 2), fontCaption, brAmarillo, 56, 300)
            grpRight.DrawString(Math.Round(L3_D, 2), fontCaption, brAmarillo, 706, 300)

            brPen = New SolidBrush(obtenerColor(L3))
            gPen = New Pen(brPen, 20)

            If esIZQ(L3) = True Then
                E_L3 = Math.Abs(E_L3)
                grpRight.DrawRectangle(gPen, 320 - Convert.ToInt64(E_L3), 304, Convert.ToInt64(E_L3), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                grpRight.DrawRectangle(gPen, 500, 304, 4, 18)
            Else
                E_L3 = Math.Abs(E_L3)
                grpRight.DrawRectangle(gPen, 500, 304, Convert.ToInt64(E_L3), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                grpRight.DrawRectangle(gPen, 316, 304, 4, 18)
            End If

            'L2
            If fondoBlanco = False Then
                brCaption = New SolidBrush(Color.Yellow)
            Else
                brCaption = New SolidBrush(Color.Black)
            End If
            grpRight.DrawString("L2", fontCaption, brCaption, 350, 221)
            grpRight.DrawString("L2", fontCaption, brCaption, 440, 221)
            grpRight.DrawString(Math.Round(L2_I, 2), fontCaption, brAmarillo, 56, 221)
            grpRight.DrawString(Math.Round(L2_D, 2), fontCaption, brAmarillo, 706, 221)

            brPen = New SolidBrush(obtenerColor(L2))
            gPen = New Pen(brPen, 20)

            If esIZQ(L2) = True Then
                E_L2 = Math.Abs(E_L2)
                grpRight.DrawRectangle(gPen, 320 - Convert.ToInt64(E_L2), 225, Convert.ToInt64(E_L2), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                grpRight.DrawRectangle(gPen, 500, 225, 4, 18)
            Else
                E_L2 = Math.Abs(E_L2)
                grpRight.DrawRectangle(gPen, 500, 225, Convert.ToInt64(E_L2), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                grpRight.DrawRectangle(gPen, 316, 225, 4, 18)
            End If

            'L1
            If fondoBlanco = False Then
                brCaption = New SolidBrush(Color.Yellow)
            Else
                brCaption = New SolidBrush(Color.Black)
            End If
            grpRight.DrawString("L1", fontCaption, brCaption, 350, 137)
            grpRight.DrawString("L1", fontCaption, brCaption, 440, 137)
            grpRight.DrawString(Math.Round(L1_I, 2), fontCaption, brAmarillo, 56, 137)
            grpRight.DrawString(Math.Round(L1_D, 2), fontCaption, brAmarillo, 706, 137)

            brPen = New SolidBrush(obtenerColor(L1))
            gPen = New Pen(brPen, 20)

            If esIZQ(L1) = True Then
                E_L1 = Math.Abs(E_L1)
                grpRight.DrawRectangle(gPen, 320 - Convert.ToInt64(E_L1), 141, Convert.ToInt64(E_L1), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                grpRight.DrawRectangle(gPen, 500, 141, 4, 18)
            Else
                E_L1 = Math.Abs(E_L1)
                grpRight.DrawRectangle(gPen, 500, 141, Convert.ToInt64(E_L1), 18)
                brPen = New SolidBrush(Color.Green)
                gPen = New Pen(brPen, 20)
                grpRight.DrawRectangle(gPen, 316, 141, 4, 18)
            End If


            'Graduacion de colores
            brPen = New SolidBrush(Color.Green)
            ' The left legend has four 40-pixel swatches (green, yellow, orange, red) at 50-pixel
            ' steps from x=6. Each uses a 9-pixel pen around an outline 6 pixels high, so every
            ' swatch looks filled.
            gPen = New Pen(brPen, 9)
            grpRight.DrawRectangle(gPen, 6, 8, 40, 6)

            brPen = New SolidBrush(Color.Yellow)
            gPen = New Pen(brPen, 9)
            grpRight.DrawRectangle(gPen, 56, 8, 40, 6)

            brPen = New SolidBrush(Color.Orange)
            gPen = New Pen(brPen, 9)
            grpRight.DrawRectangle(gPen, 106, 8, 40, 6)

            brPen = New SolidBrush(Color.Red)
            gPen = New Pen(brPen, 9)
            grpRight.DrawRectangle(gPen, 156, 8, 40, 6)

            fontCaption = New System.Drawing.Font("Arial", 7, System.Drawing.FontStyle.Regular)
            brPen = New SolidBrush(Color.White)
            ' Legend labels come from the Recurso resource strings and are drawn in white on the
            ' green, orange and red swatches. The yellow swatch's label is drawn in black instead.
            grpRight.DrawString(My.Resources.Recurso.Verde, fontCaption, brPen, 8, 6)
            grpRight.DrawString(My.Resources.Recurso.Naranja, fontCaption, brPen, 105, 6)
            grpRight.DrawString(My.Resources.Recurso.Rojo, fontCaption, brPen, 158, 6)
            brPen = New SolidBrush(Color.Black)
            grpRight.DrawString(My.Resources.Recurso.Amarillo, fontCaption, brPen, 59, 6)


            brPen = New SolidBrush(Color.Green)
            gPen = New Pen(brPen, 9)
            ' The right legend repeats the same four colours from x=606. Its labels are fixed
            ' numeric strings with a hard-coded comma decimal separator that does not follow the
            ' current culture.
            grpRight.DrawRectangle(gPen, 606, 8, 40, 6)

            brPen = New SolidBrush(Color.Yellow)
            gPen = New Pen(brPen, 9)
            grpRight.DrawRectangle(gPen, 656, 8, 40, 6)

            brPen = New SolidBrush(Color.Orange)
            gPen = New Pen(brPen, 9)
            grpRight.DrawRectangle(gPen, 706, 8, 40, 6)

            brPen = New SolidBrush(Color.Red)
            gPen = New Pen(brPen, 9)
            grpRight.DrawRectangle(gPen, 756, 8, 40, 6)

            fontCaption = New System.Drawing.Font("Arial", 7, System.Drawing.FontStyle.Regular)
            brPen = New SolidBrush(Color.White)
            grpRight.DrawString("0,3", fontCaption, brPen, 618, 6)
            grpRight.DrawString("0,8", fontCaption, brPen, 715, 6)
            grpRight.DrawString("2,0", fontCaption, brPen, 768, 6)
            brPen = New SolidBrush(Color.Black)
            grpRight.DrawString("0,5", fontCaption, brPen, 669, 6)
            ' Only the Graphics is disposed here. The bitmap is handed back, and disposing it
            ' becomes the caller's job.
            grpRight.Dispose()

            dibujarLecturasLumbar_1 = bmpRight
        Catch ex As Exception
            ' Any exception, such as a missing image resource or a failed draw, makes the function
            ' return Nothing. Callers must check the result before showing it.
            dibujarLecturasLumbar_1 = Nothing
        End Try
    End Function

#End Region

End Module
