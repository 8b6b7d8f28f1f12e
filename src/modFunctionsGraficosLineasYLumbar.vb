' Renders spinal readings as diagnostic images by drawing on a copy of a background bitmap taken
' from the project resources, with one variant for a dark background and one for a white
' background. The two line-chart functions draw fixed vertical guides and three spline curves. The
' thick orange curve shows the scaled left-minus-right difference about a centre line, and the two
' thin curves show the raw left and raw right readings, each about its own baseline. The bar-chart
' function draws one coloured bar per vertebra on the left or right of a central gap, then draws
' two colour legends along the top edge. Each function reads module-level scale factors and
' returns a new Bitmap that the caller owns, or Nothing if any step throws.
Imports System.Drawing.Imaging
Imports System.Data.SQLite
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop

Partial Module modFunctions

    ''' <summary>
    ''' Builds the cervical line chart in three stages: background copy, guide lines, then the three
    ''' curves. Vertebrae run from T1 at the bottom of the image to the atlas at the top. Any
    ''' exception, including an overflow while rounding a coordinate, is swallowed and turns into
    ''' Nothing, so callers must check for Nothing before they use the image.
    ''' </summary>
    Public Function dibujarLecturasCervicalLineas(ByVal T1_I As Double, ByVal T1_D As Double,
                                           ByVal C7_I As Double, ByVal C7_D As Double,
                                           ByVal C6_I As Double, ByVal C6_D As Double,
                                           ByVal C5_I As Double, ByVal C5_D As Double,
                                           ByVal C4_I As Double, ByVal C4_D As Double,
                                           ByVal C3_I As Double, ByVal C3_D As Double,
                                           ByVal C2_I As Double, ByVal C2_D As Double,
                                           ByVal C1_I As Double, ByVal C1_D As Double,
                                           ByVal Atlas_I As Double, ByVal Atlas_D As Double, ByVal fondoBlanco As Boolean) As Drawing.Image

        Try
            ' The left-minus-right difference is scaled by grafPropCervicalLineas, 150 px per unit,
            ' and a positive result moves the point left of the centre line. For example, T1_I 0.3
            ' and T1_D 0.1 give 30, so the point sits at x = 240.
            Dim factorT1 As Double = (T1_I - T1_D) * grafPropCervicalLineas
            Dim factorC7 As Double = (C7_I - C7_D) * grafPropCervicalLineas
            Dim factorC6 As Double = (C6_I - C6_D) * grafPropCervicalLineas
            Dim factorC5 As Double = (C5_I - C5_D) * grafPropCervicalLineas
            Dim factorC4 As Double = (C4_I - C4_D) * grafPropCervicalLineas
            Dim factorC3 As Double = (C3_I - C3_D) * grafPropCervicalLineas
            Dim factorC2 As Double = (C2_I - C2_D) * grafPropCervicalLineas
            Dim factorC1 As Double = (C1_I - C1_D) * grafPropCervicalLineas
            Dim factorAtlas As Double = (Atlas_I - Atlas_D) * grafPropCervicalLineas

            ' The centre x for the difference curve. It matches the blue guide line drawn at 270
            ' and is set again to the same value before the curve points are built.
            Dim offset As Integer = 270

            Dim miimg As Bitmap
            If fondoBlanco = False Then
                ' New Bitmap(image) draws into a fresh copy, so the resource image itself is never
                ' changed by the drawing below.
                miimg = New Bitmap(My.Resources.cervical_negro)
            Else
                miimg = New Bitmap(My.Resources.cervical_fondo_blanco)
            End If

            Dim grafico As Graphics
            Dim pen As New Pen(Color.Blue, 1)

            grafico = Graphics.FromImage(miimg)

            ' The guide lines run to y = 3000 and GDI+ clips them to the bitmap's height, so they
            ' span the whole image whatever its actual size.
            grafico.DrawLine(pen, 270, 0, 270, 3000)

            pen = New Pen(Color.White, 1)

            ' White guides are spaced 20 px apart, four on each side of the centre, covering 190
            ' to 350, which is 80 px either way.
            grafico.DrawLine(pen, 250, 0, 250, 3000)
            grafico.DrawLine(pen, 230, 0, 230, 3000)
            grafico.DrawLine(pen, 210, 0, 210, 3000)
            grafico.DrawLine(pen, 190, 0, 190, 3000)

            grafico.DrawLine(pen, 290, 0, 290, 3000)
            grafico.DrawLine(pen, 310, 0, 310, 3000)
            grafico.DrawLine(pen, 330, 0, 330, 3000)
            grafico.DrawLine(pen, 350, 0, 350, 3000)

            pen = New Pen(Color.Orange, 3)
            offset = 270


            ' The first point sits at y = 2000, below the image, so the curve enters from the
            ' bottom already on the centre line. Vertebra rows run from y 630 for T1 up to 50 for
            ' the atlas. The atlas x is repeated at y 0 so the top segment runs straight to the
            ' edge. Convert.ToInt32 rounds half to even: a factor of 30.5 becomes 30 and 31.5
            ' becomes 32. A NaN or out-of-range factor throws and ends in the Catch.
            Dim Point1() As Point = {New Point(offset, 2000),
                                     New Point(offset - Convert.ToInt32(factorT1), 630),
                                     New Point(offset - Convert.ToInt32(factorC7), 560),
                                     New Point(offset - Convert.ToInt32(factorC6), 490),
                                     New Point(offset - Convert.ToInt32(factorC5), 420),
                                     New Point(offset - Convert.ToInt32(factorC4), 350),
                                     New Point(offset - Convert.ToInt32(factorC3), 280),
                                     New Point(offset - Convert.ToInt32(factorC2), 200),
                                     New Point(offset - Convert.ToInt32(factorC1), 130),
                                     New Point(offset - Convert.ToInt32(factorAtlas), 50),
                                     New Point(offset - Convert.ToInt32(factorAtlas), 0)}

            ' DrawCurve fits a cardinal spline through every point with the default tension, so
            ' between rows the line can bulge slightly past the plotted x values.
            grafico.DrawCurve(pen, Point1)


            ' The raw left readings are drawn unscaled around x = 70, one pixel per unit, so these
            ' curves do not use grafPropCervicalLineas.
            pen = New Pen(Color.SkyBlue, 1)
            offset = 70

            ' Larger readings move the point further left. For example, T1_I 12.4 rounds to 12 and
            ' lands at x = 58, and a negative reading lands right of 70.
            Dim Point2() As Point = {New Point(offset, 2000),
                                     New Point(offset - Convert.ToInt32(T1_I), 630),
                                     New Point(offset - Convert.ToInt32(C7_I), 560),
                                     New Point(offset - Convert.ToInt32(C6_I), 490),
                                     New Point(offset - Convert.ToInt32(C5_I), 420),
                                     New Point(offset - Convert.ToInt32(C4_I), 350),
                                     New Point(offset - Convert.ToInt32(C3_I), 280),
                                     New Point(offset - Convert.ToInt32(C2_I), 200),
                                     New Point(offset - Convert.ToInt32(C1_I), 130),
                                     New Point(offset - Convert.ToInt32(Atlas_I), 50),
                                     New Point(offset - Convert.ToInt32(Atlas_I), 0)}

            grafico.DrawCurve(pen, Point2)

            pen = New Pen(Color.SkyBlue, 1)
            ' The right-side readings use the same subtraction as the left ones, so a larger right
            ' reading also moves its point to the left of x = 470, not to the right.
            offset = 470

            Dim Point3() As Point = {New Point(offset, 2000),
                                     New Point(offset - Convert.ToInt32(T1_D), 630),
                                     New Point(offset - Convert.ToInt32(C7_D), 560),
                                     New Point(offset - Convert.ToInt32(C6_D), 490),
                                     New Point(offset - Convert.ToInt32(C5_D), 420),
                                     New Point(offset - Convert.ToInt32(C4_D), 350),
                                     New Point(offset - Convert.ToInt32(C3_D), 280),
                                     New Point(offset - Convert.ToInt32(C2_D), 200),
                                     New Point(offset - Convert.ToInt32(C1_D), 130),
                                     New Point(offset - Convert.ToInt32(Atlas_D), 50),
                                     New Point(offset - Convert.ToInt32(Atlas_D), 0)}

            grafico.DrawCurve(pen, Point3)
            ' Only the Graphics object is released here. The bitmap stays alive and passes to the
            ' caller.
            grafico.Dispose()

            Return miimg

        Catch eX As Exception
            ' Any failure in loading, drawing or rounding lands here, and no partial image is
            ' returned.
            Return Nothing
        End Try

    End Function


    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    'imagenes lumbares por barras
    '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////

    Public Function dibujarLecturasLumbarLineas(ByVal S1_I As Double, ByVal S1_D As Double,
                                           ByVal L5_I As Double, ByVal L5_D As Double,
                                           ByVal L4_I As Double, ByVal L4_D As Double,
                                           ByVal L3_I As Double, ByVal L3_D As Double,
                                           ByVal L2_I As Double, ByVal L2_D As Double,
                                           ByVal L1_I As Double, ByVal L1_D As Double,
                                           ByVal T12_I As Double, ByVal T12_D As Double, ByVal fondoBlanco As Boolean) As Drawing.Image

        ' Follows the same three-stage drawing as the cervical chart. The differences are the
        ' lumbar backgrounds, a centre at 410, wider guide spacing, and rows from S1 at the bottom
        ' up to T12 at the top.
        Try
            ' Left minus right, scaled. A positive result moves the point left of the centre. For
            ' example, a scaled result of 40 puts the point at x = 370, exactly on the first white
            ' guide.
            Dim factorS1 As Double = (S1_I - S1_D) * grafPropLumbarLineas
            Dim factorL5 As Double = (L5_I - L5_D) * grafPropLumbarLineas
            Dim factorL4 As Double = (L4_I - L4_D) * grafPropLumbarLineas
            Dim factorL3 As Double = (L3_I - L3_D) * grafPropLumbarLineas
            Dim factorL2 As Double = (L2_I - L2_D) * grafPropLumbarLineas
            Dim factorL1 As Double = (L1_I - L1_D) * grafPropLumbarLineas
            Dim factorT12 As Double = (T12_I - T12_D) * grafPropLumbarLineas

            ' Left unset here; it is given a value before each curve is built.
            Dim offset As Integer

            Dim miimg As Bitmap
            If fondoBlanco = False Then
                miimg = New Bitmap(My.Resources.lumbar_negro)
            Else
                miimg = New Bitmap(My.Resources.lumbar_fondo_blanco)
            End If

            Dim grafico As Graphics
            Dim pen As New Pen(Color.Blue, 1)

            grafico = Graphics.FromImage(miimg)

            grafico.DrawLine(pen, 410, 0, 410, 3000)

            pen = New Pen(Color.White, 1)

            ' Guides are 40 px apart on this chart, four on each side of x = 410, spanning 250 to
            ' 570, which is 160 px either way.
            grafico.DrawLine(pen, 370, 0, 370, 3000)
            grafico.DrawLine(pen, 330, 0, 330, 3000)
            grafico.DrawLine(pen, 290, 0, 290, 3000)
            grafico.DrawLine(pen, 250, 0, 250, 3000)

            grafico.DrawLine(pen, 450, 0, 450, 3000)
            grafico.DrawLine(pen, 490, 0, 490, 3000)
            grafico.DrawLine(pen, 530, 0, 530, 3000)
            grafico.DrawLine(pen, 570, 0, 570, 3000)

            pen = New Pen(Color.Orange, 3)
            offset = 410


            ' S1 sits at y 640 and each higher vertebra is placed by subtracting from 640: L5 at
            ' 500, L4 at 390, L3 at 290, L2 at 180 and L1 at 90. T12 appears twice at y 0, so the
            ' spline finishes at the top edge on T12's x.
            Dim Point1() As Point = {New Point(offset, 2000),
                                     New Point(offset - Convert.ToInt32(factorS1), 640),
                                     New Point(offset - Convert.ToInt32(factorL5), 640 - 140),
                                     New Point(offset - Convert.ToInt32(factorL4), 640 - 250),
                                     New Point(offset - Convert.ToInt32(factorL3), 640 - 350),
                                     New Point(offset - Convert.ToInt32(factorL2), 640 - 460),
                                     New Point(offset - Convert.ToInt32(factorL1), 640 - 550),
                                     New Point(offset - Convert.ToInt32(factorT12), 0),
                                     New Point(offset - Convert.ToInt32(factorT12), 0)}

            grafico.DrawCurve(pen, Point1)

            pen = New Pen(Color.Blue, 1)
            ' The raw left readings are plotted unscaled, one pixel per unit around x = 90, and
            ' larger values move the point left.
            offset = 90

            Dim Point2() As Point = {New Point(offset, 2000),
                                     New Point(offset - Convert.ToInt32(S1_I), 640),
                                     New Point(offset - Convert.ToInt32(L5_I), 640 - 140),
                                     New Point(offset - Convert.ToInt32(L4_I), 640 - 250),
                                     New Point(offset - Convert.ToInt32(L3_I), 640 - 350),
                                     New Point(offset - Convert.ToInt32(L2_I), 640 - 460),
                                     New Point(offset - Convert.ToInt32(L1_I), 640 - 550),
                                     New Point(offset - Convert.ToInt32(T12_I), 0),
                                     New Point(offset - Convert.ToInt32(T12_I), 0)}

            grafico.DrawCurve(pen, Point2)

            pen = New Pen(Color.Blue, 1)
            ' The raw right readings are plotted around x = 730 with the same subtraction, so
            ' larger values also move left here.
            offset = 730

            Dim Point3() As Point = {New Point(offset, 2000),
                                     New Point(offset - Convert.ToInt32(S1_D), 640),
                                     New Point(offset - Convert.ToInt32(L5_D), 640 - 140),
                                     New Point(offset - Convert.ToInt32(L4_D), 640 - 250),
                                     New Point(offset - Convert.ToInt32(L3_D), 640 - 350),
                                     New Point(offset - Convert.ToInt32(L2_D), 640 - 460),
                                     New Point(offset - Convert.ToInt32(L1_D), 640 - 550),
                                     New Point(offset - Convert.ToInt32(T12_D), 0),
                                     New Point(offset - Convert.ToInt32(T12_D), 0)}

            grafico.DrawCurve(pen, Point3)
            grafico.Dispose()

            Return miimg

        Catch eX As Exception
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Builds the lumbar bar chart. Each reading is scaled, passed through
    ''' saturacionDiferenciaLumbar and clamped away from zero. Then, for each vertebra from S1 to
    ''' L1, the function draws two labels, a bar on one side and a short green marker on the other.
    ''' Legends are drawn last. The raw reading, not the scaled value, decides the bar colour
    ''' through obtenerColor and the side through esIZQ.
    ''' </summary>
    Public Function dibujarLecturasLumbar(ByVal S1 As Double, ByVal L5 As Double,
                                           ByVal L4 As Double, ByVal L3 As Double,
                                           ByVal L2 As Double, ByVal L1 As Double,
                                           ByVal T12 As Double, ByVal fondoBlanco As Boolean) As Drawing.Image

        Try
            Dim factorS1 As Double = S1 * grafPropLumbar
            Dim factorL5 As Double = L5 * grafPropLumbar
            Dim factorL4 As Double = L4 * grafPropLumbar
            Dim factorL3 As Double = L3 * grafPropLumbar
            Dim factorL2 As Double = L2 * grafPropLumbar
            Dim factorL1 As Double = L1 * grafPropLumbar
            Dim factorT12 As Double = T12 * grafPropLumbar

            factorS1 = saturacionDiferenciaLumbar(factorS1)
            factorL5 = saturacionDiferenciaLumbar(factorL5)
            factorL4 = saturacionDiferenciaLumbar(factorL4)
            factorL3 = saturacionDiferenciaLumbar(factorL3)
            factorL2 = saturacionDiferenciaLumbar(factorL2)
            factorL1 = saturacionDiferenciaLumbar(factorL1)
            factorT12 = saturacionDiferenciaLumbar(factorT12)

            ' Any value strictly between -4 and 4 is replaced by +4 before corregirValor sees it,
            ' so a tiny bar never disappears. For example, 0 and -3.9 both become 4, while -4 and
            ' 4 pass through unchanged. The sign of a small negative value is lost here.
            If factorS1 < 4 And factorS1 > -4 Then
                factorS1 = 4
            End If
            If factorL5 < 4 And factorL5 > -4 Then
                factorL5 = 4
            End If
            If factorL4 < 4 And factorL4 > -4 Then
                factorL4 = 4
            End If
            If factorL3 < 4 And factorL3 > -4 Then
                factorL3 = 4
            End If
            If factorL2 < 4 And factorL2 > -4 Then
                factorL2 = 4
            End If
            If factorL1 < 4 And factorL1 > -4 Then
                factorL1 = 4
            End If
            If factorT12 < 4 And factorT12 > -4 Then
                factorT12 = 4
            End If

            Dim myFont As New Font("Microsoft Sans Serif", 22, FontStyle.Bold)
            Dim myBrush As SolidBrush = New SolidBrush(Color.White)

            Dim miimg As Bitmap
            If fondoBlanco = False Then
                miimg = New Bitmap(My.Resources.lumbar)
            Else
                miimg = New Bitmap(My.Resources.lumbar_fondo_blanco)
            End If

            Dim grafico As Graphics
            Dim pen As Pen = New Pen(myBrush, 20)

            grafico = Graphics.FromImage(miimg)

            ' The label colour is chosen for contrast: yellow on the dark background and black on
            ' the white one. The same choice is repeated before each vertebra's labels.
            If fondoBlanco = False Then
                myBrush = New SolidBrush(Color.Yellow)
            Else
                myBrush = New SolidBrush(Color.Black)
            End If

            ' The name is drawn twice, at x 350 and 440, inside the gap between the left bar edge
            ' at 320 and the right bar start at 500.
            grafico.DrawString("S1", myFont, myBrush, 350, 515)
            grafico.DrawString("S1", myFont, myBrush, 440, 515)

            ' A fresh 20 px pen is built from the colour for this reading. DrawRectangle centres
            ' the stroke on the outline, so a rectangle 18 px tall drawn with this pen shows as a
            ' solid bar about 38 px tall, and the same widening applies to the bar's length.
            myBrush = New SolidBrush(obtenerColor(S1))
            pen = New Pen(myBrush, 20)

            ' In the left branch the bar's right edge is fixed at 320 and it grows leftward. For
            ' example, a corrected value of 60 spans x 260 to 320. The right branch starts the bar
            ' at 500 and grows rightward. In either case, a 4 px green marker is drawn at the
            ' inner edge of the opposite side, 316 or 500, so both sides show something.
            If esIZQ(S1) Then
                factorS1 = corregirValor(factorS1)
                grafico.DrawRectangle(pen, 320 - Convert.ToInt64(factorS1), 519, Convert.ToInt64(factorS1), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 500, 519, 4, 18)

            Else
                factorS1 = corregirValor(factorS1)
                grafico.DrawRectangle(pen, 500, 519, Convert.ToInt64(factorS1), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 316, 519, 4, 18)
            End If

            If fondoBlanco = False Then
                myBrush = New SolidBrush(Color.Yellow)
            Else
                myBrush = New SolidBrush(Color.Black)
            End If

            grafico.DrawString("L5", myFont, myBrush, 350, 445)
            grafico.DrawString("L5", myFont, myBrush, 440, 445)

            myBrush = New SolidBrush(obtenerColor(L5))
            pen = New Pen(myBrush, 20)

            ' Same pattern as S1, with L5's bar drawn on row y 449 and its labels at y 445.
            If esIZQ(L5) Then
                factorL5 = corregirValor(factorL5)
                grafico.DrawRectangle(pen, 320 - Convert.ToInt64(factorL5), 449, Convert.ToInt64(factorL5), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 500, 449, 4, 18)
            Else
                factorL5 = corregirValor(factorL5)
                grafico.DrawRectangle(pen, 500, 449, Convert.ToInt64(factorL5), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 316, 449, 4, 18)
            End If

            If fondoBlanco = False Then
                myBrush = New SolidBrush(Color.Yellow)
            Else
                myBrush = New SolidBrush(Color.Black)
            End If

            grafico.DrawString("L4", myFont, myBrush, 350, 380)
            grafico.DrawString("L4", myFont, myBrush, 440, 380)

            myBrush = New SolidBrush(obtenerColor(L4))
            pen = New Pen(myBrush, 20)

            ' Same pattern on row y 384, with the labels 4 px above it.
            If esIZQ(L4) Then
                factorL4 = corregirValor(factorL4)
                grafico.DrawRectangle(pen, 320 - Convert.ToInt64(factorL4), 384, Convert.ToInt64(factorL4), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 500, 384, 4, 18)
            Else
                factorL4 = corregirValor(factorL4)
                grafico.DrawRectangle(pen, 500, 384, Convert.ToInt64(factorL4), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 316, 384, 4, 18)
            End If

            If fondoBlanco = False Then
                myBrush = New SolidBrush(Color.Yellow)
            Else
                myBrush = New SolidBrush(Color.Black)
            End If

            grafico.DrawString("L3", myFont, myBrush, 350, 300)
            grafico.DrawString("L3", myFont, myBrush, 440, 300)

            myBrush = New SolidBrush(obtenerColor(L3))
            pen = New Pen(myBrush, 20)

            ' Same pattern on row y 304.
            If esIZQ(L3) Then
                factorL3 = corregirValor(factorL3)
                grafico.DrawRectangle(pen, 320 - Convert.ToInt64(factorL3), 304, Convert.ToInt64(factorL3), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 500, 304, 4, 18)
            Else
                factorL3 = corregirValor(factorL3)
                grafico.DrawRectangle(pen, 500, 304, Convert.ToInt64(factorL3), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 316, 304, 4, 18)
            End If

            If fondoBlanco = False Then
                myBrush = New SolidBrush(Color.Yellow)
            Else
                myBrush = New SolidBrush(Color.Black)
            End If

            grafico.DrawString("L2", myFont, myBrush, 350, 221)
            grafico.DrawString("L2", myFont, myBrush, 440, 221)

            myBrush = New SolidBrush(obtenerColor(L2))
            pen = New Pen(myBrush, 20)

            ' Same pattern on row y 225.
            If esIZQ(L2) Then
                factorL2 = corregirValor(factorL2)
                grafico.DrawRectangle(pen, 320 - Convert.ToInt64(factorL2), 225, Convert.ToInt64(factorL2), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 500, 225, 4, 18)
            Else
                factorL2 = corregirValor(factorL2)
                grafico.DrawRectangle(pen, 500, 225, Convert.ToInt64(factorL2), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 316, 225, 4, 18)
            End If

            If fondoBlanco = False Then
                myBrush = New SolidBrush(Color.Yellow)
            Else
                myBrush = New SolidBrush(Color.Black)
            End If

            grafico.DrawString("L1", myFont, myBrush, 350, 137)
            grafico.DrawString("L1", myFont, myBrush, 440, 137)

            myBrush = New SolidBrush(obtenerColor(L1))
            pen = New Pen(myBrush, 20)

            ' Same pattern on row y 141, which is the last bar drawn.
            If esIZQ(L1) Then
                factorL1 = corregirValor(factorL1)
                grafico.DrawRectangle(pen, 320 - Convert.ToInt64(factorL1), 141, Convert.ToInt64(factorL1), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 500, 141, 4, 18)
            Else
                factorL1 = corregirValor(factorL1)
                grafico.DrawRectangle(pen, 500, 141, Convert.ToInt64(factorL1), 18)
                myBrush = New SolidBrush(Color.Green)
                pen = New Pen(myBrush, 20)
                grafico.DrawRectangle(pen, 316, 141, 4, 18)
            End If

            'DIBUJO DE LAS ESCALAS

            myBrush = New SolidBrush(Color.Green)
            ' The first legend has four 40 px swatches, in green, yellow, orange and red, along
            ' the top-left edge at x 6, 56, 106 and 156. The 9 px pen fills the 6 px tall outline
            ' in the same way as the bars.
            pen = New Pen(myBrush, 9)
            grafico.DrawRectangle(pen, 6, 8, 40, 6)

            myBrush = New SolidBrush(Color.Yellow)
            pen = New Pen(myBrush, 9)
            grafico.DrawRectangle(pen, 56, 8, 40, 6)

            myBrush = New SolidBrush(Color.Orange)
            pen = New Pen(myBrush, 9)
            grafico.DrawRectangle(pen, 106, 8, 40, 6)

            myBrush = New SolidBrush(Color.Red)
            pen = New Pen(myBrush, 9)
            grafico.DrawRectangle(pen, 156, 8, 40, 6)


            myFont = New Font("Arial", 7, FontStyle.Regular)


            myBrush = New SolidBrush(Color.White)
            ' The legend captions come from the localized resource strings. White text is used on
            ' the green, orange and red swatches.
            grafico.DrawString(My.Resources.Recurso.Verde, myFont, myBrush, 8, 6)
            grafico.DrawString(My.Resources.Recurso.Naranja, myFont, myBrush, 105, 6)
            grafico.DrawString(My.Resources.Recurso.Rojo, myFont, myBrush, 158, 6)

            myBrush = New SolidBrush(Color.Black)
            ' The yellow swatch gets black text, because white would not show on it.
            grafico.DrawString(My.Resources.Recurso.Amarillo, myFont, myBrush, 59, 6)


            myBrush = New SolidBrush(Color.Green)
            pen = New Pen(myBrush, 9)
            ' The second legend repeats the same four colours at x 606 to 756 along the top-right
            ' edge, this time captioned with fixed numbers.
            grafico.DrawRectangle(pen, 606, 8, 40, 6)

            myBrush = New SolidBrush(Color.Yellow)
            pen = New Pen(myBrush, 9)
            grafico.DrawRectangle(pen, 656, 8, 40, 6)

            myBrush = New SolidBrush(Color.Orange)
            pen = New Pen(myBrush, 9)
            grafico.DrawRectangle(pen, 706, 8, 40, 6)

            myBrush = New SolidBrush(Color.Red)
            pen = New Pen(myBrush, 9)
            grafico.DrawRectangle(pen, 756, 8, 40, 6)


            myFont = New Font("Arial", 7, FontStyle.Regular)


            myBrush = New SolidBrush(Color.White)
            ' The numbers are written with a decimal comma as fixed strings, so they do not follow
            ' the current culture.
            grafico.DrawString("0,2", myFont, myBrush, 618, 6)
            grafico.DrawString("0,7", myFont, myBrush, 715, 6)
            grafico.DrawString("1,0", myFont, myBrush, 768, 6)


            myBrush = New SolidBrush(Color.Black)
            ' As in the first legend, black text is used on the yellow swatch.
            grafico.DrawString("0,4", myFont, myBrush, 669, 6)
            ' The bitmap is returned with all the bars and legends drawn; only the Graphics object
            ' is released.
            grafico.Dispose()

            Return miimg

        Catch eX As Exception
            ' Any exception from the helpers, rounding or drawing yields Nothing instead of a
            ' partly drawn chart.
            Return Nothing
        End Try

    End Function


    Public Function prom_temp(ByVal dif As Double, ByVal Izq As Double, ByVal Der As Double) As Double

    End Function

End Module
