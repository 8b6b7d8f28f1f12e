' Draws bitmap charts of paired per-level readings on a background picture taken from the project
' resources. dibujarLecturasTotalLineas plots the left readings and the right readings as two thin
' splines from S1 up to the atlas. Over a grid of guide lines it adds the scaled left-minus-right
' difference as a thick orange spline. dibujarLecturasCervical draws one horizontal bar per
' cervical level: esIZQ picks its side, obtenerColor its colour, and the scaled, clamped value its
' length. The saturacionDiferencia functions clamp a value to a symmetric range. Both drawing
' functions return a new Bitmap on success and Nothing when any step throws.
Imports System.Data.SQLite
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Module modFunctions

    'dibujar todas las lineas juntas
    Public Function dibujarLecturasTotalLineas(ByVal S1_I As Double, ByVal S1_D As Double,
                                          ByVal L5_I As Double, ByVal L5_D As Double,
                                          ByVal L4_I As Double, ByVal L4_D As Double,
                                          ByVal L3_I As Double, ByVal L3_D As Double,
                                          ByVal L2_I As Double, ByVal L2_D As Double,
                                          ByVal L1_I As Double, ByVal L1_D As Double,
                                          ByVal T12_I As Double, ByVal T12_D As Double,
                                          ByVal T11_I As Double, ByVal T11_D As Double,
                                          ByVal T10_I As Double, ByVal T10_D As Double,
                                          ByVal T9_I As Double, ByVal T9_D As Double,
                                          ByVal T8_I As Double, ByVal T8_D As Double,
                                          ByVal T7_I As Double, ByVal T7_D As Double,
                                          ByVal T6_I As Double, ByVal T6_D As Double,
                                          ByVal T5_I As Double, ByVal T5_D As Double,
                                          ByVal T4_I As Double, ByVal T4_D As Double,
                                          ByVal T3_I As Double, ByVal T3_D As Double,
                                          ByVal T2_I As Double, ByVal T2_D As Double,
                                          ByVal T1_I As Double, ByVal T1_D As Double,
                                          ByVal C7_I As Double, ByVal C7_D As Double,
                                          ByVal C6_I As Double, ByVal C6_D As Double,
                                          ByVal C5_I As Double, ByVal C5_D As Double,
                                          ByVal C4_I As Double, ByVal C4_D As Double,
                                          ByVal C3_I As Double, ByVal C3_D As Double,
                                          ByVal C2_I As Double, ByVal C2_D As Double,
                                          ByVal C1_I As Double, ByVal C1_D As Double,
                                          ByVal Atlas_I As Double, ByVal Atlas_D As Double, ByVal fondoBlanco As Boolean) As Image

        ' Builds the full-spine chart in three layers on one Graphics: the two raw reading curves,
        ' then the grid, then the difference curve. Any exception is caught and Nothing is
        ' returned, so callers must test for Nothing. One example is Convert.ToInt32 throwing
        ' OverflowException on a NaN or a very large reading.
        Try
            'factores de escala mm/pixel
            ' Left minus right, times grafPropTotalLineas (150), gives the pixel offset of the
            ' difference curve. The curve is drawn at 249 minus this value, so a larger left
            ' reading moves it left. For example, 1.5 - 1.1 = 0.4 gives 60 px and x = 189, which
            ' falls on a white guide line.
            Dim i_s1 As Double = (S1_I - S1_D) * grafPropTotalLineas
            ' Every level follows the same left-minus-right scaling. The values stay Double until
            ' they are rounded into points. They are not clamped here, so a point that falls
            ' beyond the bitmap is simply clipped when drawn.
            Dim i_l5 As Double = (L5_I - L5_D) * grafPropTotalLineas
            Dim i_l4 As Double = (L4_I - L4_D) * grafPropTotalLineas
            Dim i_l3 As Double = (L3_I - L3_D) * grafPropTotalLineas
            Dim i_l2 As Double = (L2_I - L2_D) * grafPropTotalLineas
            Dim i_l1 As Double = (L1_I - L1_D) * grafPropTotalLineas

            Dim i_t12 As Double = (T12_I - T12_D) * grafPropTotalLineas
            Dim i_t11 As Double = (T11_I - T11_D) * grafPropTotalLineas
            Dim i_t10 As Double = (T10_I - T10_D) * grafPropTotalLineas
            Dim i_t9 As Double = (T9_I - T9_D) * grafPropTotalLineas
            Dim i_t8 As Double = (T8_I - T8_D) * grafPropTotalLineas
            Dim i_t7 As Double = (T7_I - T7_D) * grafPropTotalLineas
            Dim i_t6 As Double = (T6_I - T6_D) * grafPropTotalLineas
            Dim i_t5 As Double = (T5_I - T5_D) * grafPropTotalLineas
            Dim i_t4 As Double = (T4_I - T4_D) * grafPropTotalLineas
            Dim i_t3 As Double = (T3_I - T3_D) * grafPropTotalLineas
            Dim i_t2 As Double = (T2_I - T2_D) * grafPropTotalLineas
            Dim i_t1 As Double = (T1_I - T1_D) * grafPropTotalLineas

            Dim i_c7 As Double = (C7_I - C7_D) * grafPropTotalLineas
            Dim i_c6 As Double = (C6_I - C6_D) * grafPropTotalLineas
            Dim i_c5 As Double = (C5_I - C5_D) * grafPropTotalLineas
            Dim i_c4 As Double = (C4_I - C4_D) * grafPropTotalLineas
            Dim i_c3 As Double = (C3_I - C3_D) * grafPropTotalLineas
            Dim i_c2 As Double = (C2_I - C2_D) * grafPropTotalLineas
            Dim i_c1 As Double = (C1_I - C1_D) * grafPropTotalLineas

            ' The atlas difference is used for two points, at y 18 and y 0, so the orange curve
            ' ends with a vertical run to the top edge.
            Dim i_atl As Double = (Atlas_I - Atlas_D) * grafPropTotalLineas

            'cargamos el grafico que va a ser el fondo
            Dim imagen As Bitmap
            ' New Bitmap makes a separate copy of the resource image, so each call draws on and
            ' returns its own image and leaves the resource untouched.
            If Not fondoBlanco Then
                imagen = New Bitmap(My.Resources.total_negro)
            Else
                imagen = New Bitmap(My.Resources.total_fondo_blanco)
            End If

            '' conexion de linea
            Dim g As Graphics
            Dim pen As Pen


            'TODOS  I
            pen = New Pen(Color.SkyBlue, 1)
            ' xcent1 is the baseline of the left curve, and the left readings are subtracted
            ' unscaled. For example, L3_I = 12.6 rounds to 13 and plots at x = 57. Convert.ToInt32
            ' rounds halves to even, so 12.5 gives 12.
            Dim xcent1 As Integer = 70
            ' This single Graphics draws both reading curves, the grid and the difference curve,
            ' and it is disposed only after the last of them.
            g = Graphics.FromImage(imagen)
            ' The points run from the bottom (y 1000) to the top (y 0) in level order S1, L5 …
            ' atlas, with fixed y positions. The first point sits on the baseline, so the curve
            ' rises from x 70 to the S1 reading. The same y values appear in all three arrays and
            ' must be changed together.
            Dim p0 As Point() = New Point() {New Point(xcent1, 1000),
                                             New Point(xcent1 - Convert.ToInt32(S1_I), 600),
                                             New Point(xcent1 - Convert.ToInt32(L5_I), 560),
                                             New Point(xcent1 - Convert.ToInt32(L4_I), 520),
                                             New Point(xcent1 - Convert.ToInt32(L3_I), 480),
                                             New Point(xcent1 - Convert.ToInt32(L2_I), 448),
                                             New Point(xcent1 - Convert.ToInt32(L1_I), 410),
                                             New Point(xcent1 - Convert.ToInt32(T12_I), 375),
                                             New Point(xcent1 - Convert.ToInt32(T11_I), 347),
                                             New Point(xcent1 - Convert.ToInt32(T10_I), 312),
                                             New Point(xcent1 - Convert.ToInt32(T9_I), 285),
                                             New Point(xcent1 - Convert.ToInt32(T8_I), 258),
                                             New Point(xcent1 - Convert.ToInt32(T7_I), 233),
                                             New Point(xcent1 - Convert.ToInt32(T6_I), 210),
                                             New Point(xcent1 - Convert.ToInt32(T5_I), 190),
                                             New Point(xcent1 - Convert.ToInt32(T4_I), 167),
                                             New Point(xcent1 - Convert.ToInt32(T3_I), 143),
                                             New Point(xcent1 - Convert.ToInt32(T2_I), 120),
                                             New Point(xcent1 - Convert.ToInt32(T1_I), 105),
                                             New Point(xcent1 - Convert.ToInt32(C7_I), 90),
                                             New Point(xcent1 - Convert.ToInt32(C6_I), 80),
                                             New Point(xcent1 - Convert.ToInt32(C5_I), 70),
                                             New Point(xcent1 - Convert.ToInt32(C4_I), 60),
                                             New Point(xcent1 - Convert.ToInt32(C3_I), 50),
                                             New Point(xcent1 - Convert.ToInt32(C2_I), 40),
                                             New Point(xcent1 - Convert.ToInt32(C1_I), 30),
                                             New Point(xcent1 - Convert.ToInt32(Atlas_I), 18),
                                             New Point(xcent1 - Convert.ToInt32(Atlas_I), 0)
                                            }
            ' DrawCurve fits a cardinal spline through the points in order, so the line passes
            ' through every level but can bulge slightly between neighbouring points.
            g.DrawCurve(pen, p0)


            'TODOS  D
            pen = New Pen(Color.SkyBlue, 1)
            ' This mirrors the left curve: xcent2 = 430 and the right readings are added, so
            ' larger readings move outward. For example, T6_D = 8 puts the T6 point at x 438, y
            ' 210.
            Dim xcent2 As Integer = 430
            Dim p1 As Point() = New Point() {New Point(xcent2, 1000),
                                             New Point(xcent2 + Convert.ToInt32(S1_D), 600),
                                             New Point(xcent2 + Convert.ToInt32(L5_D), 560),
                                             New Point(xcent2 + Convert.ToInt32(L4_D), 520),
                                             New Point(xcent2 + Convert.ToInt32(L3_D), 480),
                                             New Point(xcent2 + Convert.ToInt32(L2_D), 448),
                                             New Point(xcent2 + Convert.ToInt32(L1_D), 410),
                                             New Point(xcent2 + Convert.ToInt32(T12_D), 375),
                                             New Point(xcent2 + Convert.ToInt32(T11_D), 347),
                                             New Point(xcent2 + Convert.ToInt32(T10_D), 312),
                                             New Point(xcent2 + Convert.ToInt32(T9_D), 285),
                                             New Point(xcent2 + Convert.ToInt32(T8_D), 258),
                                             New Point(xcent2 + Convert.ToInt32(T7_D), 233),
                                             New Point(xcent2 + Convert.ToInt32(T6_D), 210),
                                             New Point(xcent2 + Convert.ToInt32(T5_D), 190),
                                             New Point(xcent2 + Convert.ToInt32(T4_D), 167),
                                             New Point(xcent2 + Convert.ToInt32(T3_D), 143),
                                             New Point(xcent2 + Convert.ToInt32(T2_D), 120),
                                             New Point(xcent2 + Convert.ToInt32(T1_D), 105),
                                             New Point(xcent2 + Convert.ToInt32(C7_D), 90),
                                             New Point(xcent2 + Convert.ToInt32(C6_D), 80),
                                             New Point(xcent2 + Convert.ToInt32(C5_D), 70),
                                             New Point(xcent2 + Convert.ToInt32(C4_D), 60),
                                             New Point(xcent2 + Convert.ToInt32(C3_D), 50),
                                             New Point(xcent2 + Convert.ToInt32(C2_D), 40),
                                             New Point(xcent2 + Convert.ToInt32(C1_D), 30),
                                             New Point(xcent2 + Convert.ToInt32(Atlas_D), 18),
                                             New Point(xcent2 + Convert.ToInt32(Atlas_D), 0)
                                            }
            g.DrawCurve(pen, p1)



            'LINEAS cruzada
            pen = New Pen(Color.Blue, 1)
            ' The blue line at x 249 is the zero axis of the difference curve. Lines are requested
            ' 3000 px long and GDI+ clips whatever lies outside the bitmap.
            g.DrawLine(pen, 249, 0, 249, 3000)

            ' White guides sit every 20 px on both sides of the axis, four per side from 169 to
            ' 329, so each step equals 20 px of scaled difference.
            pen = New Pen(Color.White, 1)
            g.DrawLine(pen, 229, 0, 229, 3000)
            g.DrawLine(pen, 209, 0, 209, 3000)
            g.DrawLine(pen, 189, 0, 189, 3000)
            g.DrawLine(pen, 169, 0, 169, 3000)
            g.DrawLine(pen, 269, 0, 269, 3000)
            g.DrawLine(pen, 289, 0, 289, 3000)
            g.DrawLine(pen, 309, 0, 309, 3000)
            g.DrawLine(pen, 329, 0, 329, 3000)


            'ESCALA
            pen = New Pen(Color.Orange, 3)
            ' x must equal the blue axis position, so that a zero difference plots exactly on it.
            Dim x As Integer = 249

            ''LINEAS
            Dim p As Point() = New Point() {New Point(x - Convert.ToInt32(i_s1), 1000),
                                            New Point(x - Convert.ToInt32(i_s1), 600),
                                            New Point(x - Convert.ToInt32(i_l5), 560),
                                            New Point(x - Convert.ToInt32(i_l4), 520),
                                            New Point(x - Convert.ToInt32(i_l3), 480),
                                            New Point(x - Convert.ToInt32(i_l2), 448),
                                            New Point(x - Convert.ToInt32(i_l1), 410),
                                            New Point(x - Convert.ToInt32(i_t12), 375),
                                            New Point(x - Convert.ToInt32(i_t11), 347),
                                            New Point(x - Convert.ToInt32(i_t10), 312),
                                            New Point(x - Convert.ToInt32(i_t9), 285),
                                            New Point(x - Convert.ToInt32(i_t8), 258),
                                            New Point(x - Convert.ToInt32(i_t7), 233),
                                            New Point(x - Convert.ToInt32(i_t6), 210),
                                            New Point(x - Convert.ToInt32(i_t5), 190),
                                            New Point(x - Convert.ToInt32(i_t4), 167),
                                            New Point(x - Convert.ToInt32(i_t3), 143),
                                            New Point(x - Convert.ToInt32(i_t2), 120),
                                            New Point(x - Convert.ToInt32(i_t1), 105),
                                            New Point(x - Convert.ToInt32(i_c7), 90),
                                            New Point(x - Convert.ToInt32(i_c6), 80),
                                            New Point(x - Convert.ToInt32(i_c5), 70),
                                            New Point(x - Convert.ToInt32(i_c4), 60),
                                            New Point(x - Convert.ToInt32(i_c3), 50),
                                            New Point(x - Convert.ToInt32(i_c2), 40),
                                            New Point(x - Convert.ToInt32(i_c1), 30),
                                            New Point(x - Convert.ToInt32(i_atl), 18),
                                            New Point(x - Convert.ToInt32(i_atl), 0)
                                           }
            ' The difference curve is drawn last with a 3-px pen, so it lies over the grid and
            ' both reading curves.
            g.DrawCurve(pen, p)
            ' Only the Graphics is released here. The bitmap stays valid and passes to the caller,
            ' who owns it from then on.
            g.Dispose()

            dibujarLecturasTotalLineas = imagen

        Catch ex As Exception
            ' On failure the partly drawn bitmap is not returned; the caller receives Nothing
            ' instead of an exception.
            dibujarLecturasTotalLineas = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Clamps a value to the range -170 to 170. For example, -200 becomes -170, 120 is returned
    ''' unchanged, and 0 takes the first branch and stays 0. A NaN fails every comparison and comes
    ''' back as NaN.
    ''' </summary>
    Public Function saturacionDiferenciaTotal(ByVal difTemp As Double) As Double
        If difTemp <= 0 Then
            If difTemp < -170 Then
                saturacionDiferenciaTotal = -170
            Else
                saturacionDiferenciaTotal = difTemp
            End If
        Else
            If difTemp > 170 Then
                saturacionDiferenciaTotal = 170
            Else
                saturacionDiferenciaTotal = difTemp
            End If
        End If
    End Function

    ''' <summary>
    ''' Applies the same -170 to 170 clamp as saturacionDiferenciaTotal. dibujarLecturasCervical
    ''' applies it to each scaled level value, which caps the bar length at 170 px.
    ''' </summary>
    Public Function saturacionDiferenciaCervical(ByVal difTemp As Double) As Double
        If difTemp <= 0 Then
            If difTemp < -170 Then
                saturacionDiferenciaCervical = -170
            Else
                saturacionDiferenciaCervical = difTemp
            End If
        Else
            If difTemp > 170 Then
                saturacionDiferenciaCervical = 170
            Else
                saturacionDiferenciaCervical = difTemp
            End If
        End If
    End Function

    ''' <summary>
    ''' A wider clamp, from -270 to 270. For example, 300 becomes 270 and -250 is kept.
    ''' </summary>
    Public Function saturacionDiferenciaLumbar(ByVal difTemp As Double) As Double
        If difTemp <= 0 Then
            If difTemp < -270 Then
                saturacionDiferenciaLumbar = -270
            Else
                saturacionDiferenciaLumbar = difTemp
            End If
        Else
            If difTemp > 270 Then
                saturacionDiferenciaLumbar = 270
            Else
                saturacionDiferenciaLumbar = difTemp
            End If
        End If
    End Function

    'dibuja valores de columna Cervical 7 lineas cervicales
    Public Function dibujarLecturasCervical(ByVal T1 As Double, ByVal C7 As Double,
                                           ByVal C6 As Double, ByVal C5 As Double,
                                           ByVal C4 As Double, ByVal C3 As Double,
                                           ByVal C2 As Double, ByVal C1 As Double, ByVal Atlas As Double, ByVal fondoBlanco As Boolean) As Image
        ' Builds the cervical chart. Each reading is scaled by grafPropCervical, clamped to ±170
        ' and raised to a minimum size of 4, then drawn as a horizontal bar. esIZQ on the raw
        ' reading picks the bar's side, obtenerColor on the raw reading picks its colour, and a
        ' small green marker goes on the opposite side. Two colour legends are added along the
        ' top. Any exception makes the function return Nothing.
        Try

            'pasamos a temperatura
            Dim difT1 As Double = T1 * grafPropCervical
            ' Once clamped and given the minimum below, each scaled value is used directly as a
            ' bar length in pixels.
            Dim difC7 As Double = C7 * grafPropCervical
            Dim difC6 As Double = C6 * grafPropCervical
            Dim difC5 As Double = C5 * grafPropCervical
            Dim difC4 As Double = C4 * grafPropCervical
            Dim difC3 As Double = C3 * grafPropCervical
            Dim difC2 As Double = C2 * grafPropCervical
            Dim difC1 As Double = C1 * grafPropCervical
            Dim difAtlas As Double = Atlas * grafPropCervical


            'saturamos los ejes
            saturacionDiferenciaCervical(difT1)
            ' Each value is reassigned from the clamp, so from here every difC value and difAtlas
            ' lies between -170 and 170.
            difC7 = saturacionDiferenciaCervical(difC7)
            difC6 = saturacionDiferenciaCervical(difC6)
            difC5 = saturacionDiferenciaCervical(difC5)
            difC4 = saturacionDiferenciaCervical(difC4)
            difC3 = saturacionDiferenciaCervical(difC3)
            difC2 = saturacionDiferenciaCervical(difC2)
            difC1 = saturacionDiferenciaCervical(difC1)
            difAtlas = saturacionDiferenciaCervical(difAtlas)

            'dar un minimo a las dif cancenlando Plumbase
            If difC7 < 4 And difC7 > -4 Then
                ' Values strictly between -4 and 4 become +4, so even a zero reading draws a
                ' visible 4-px bar. The sign does not matter because the drawing takes the
                ' absolute value and chooses the side from the raw reading. Values of exactly 4 or
                ' -4 are kept.
                difC7 = 4
            End If
            If difC6 < 4 And difC6 > -4 Then
                difC6 = 4
            End If
            If difC5 < 4 And difC5 > -4 Then
                difC5 = 4
            End If
            If difC4 < 4 And difC4 > -4 Then
                difC4 = 4
            End If
            If difC3 < 4 And difC3 > -4 Then
                difC3 = 4
            End If
            If difC2 < 4 And difC2 > -4 Then
                difC2 = 4
            End If
            If difC1 < 4 And difC1 > -4 Then
                difC1 = 4
            End If
            If difAtlas < 4 And difAtlas > -4 Then
                difAtlas = 4
            End If

            'cargamos el grafico que va a ser el fondo
            Dim FuenteNumeracion As Font = New Drawing.Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            ' pincel is reassigned throughout for labels, bars and legends, and each reassignment
            ' creates a new brush.
            Dim pincel As SolidBrush = New System.Drawing.SolidBrush(Color.GreenYellow)

            Dim imagen As Bitmap
            ' As in the full-spine chart, the background is a fresh copy of the resource: the dark
            ' image unless fondoBlanco is True.
            If Not fondoBlanco Then
                imagen = New Bitmap(My.Resources.cervical)
            Else
                imagen = New Bitmap(My.Resources.cervical_fondo_blanco)
            End If


            Dim g As Graphics

            ' This pen is replaced before anything is drawn; every level builds its own pen from
            ' obtenerColor.
            Dim pen As Pen = New Pen(pincel, 12)

            ' All labels, bars and legends go through this one Graphics, which is disposed just
            ' before returning.
            g = Graphics.FromImage(imagen)

            ''PONEMOS latitud
            If Not fondoBlanco Then
                ' Labels are yellow on the dark background and black on the white one. The choice
                ' is repeated before every level because the bar colours overwrite pincel.
                pincel = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If
            ' Each level label is written twice, at x 200 and x 310, near the two bar origins at
            ' 190 and 350.
            g.DrawString("C7", FuenteNumeracion, pincel, 200, 350)
            g.DrawString("C7", FuenteNumeracion, pincel, 310, 350)
            ' The colour comes from the raw reading C7, not from the scaled and clamped difC7.
            pincel = New SolidBrush(obtenerColor(C7))
            pen = New Pen(pincel, 10)
            ' The left bar ends at x 190 and grows leftward. For example, a clamped difC7 of -30
            ' gives a rectangle from x 160 to 190 and y 354 to 364. A 10-px pen on a 10-px-high
            ' rectangle covers its interior, so it shows as a solid bar about 20 px tall.
            If esIZQ(C7) Then
                difC7 = Math.Abs(difC7)
                ' Convert.ToInt64 yields Long arguments, which widen to Single, so the Single
                ' overload of DrawRectangle is called.
                g.DrawRectangle(pen, 190 - Convert.ToInt64(difC7), 354, Convert.ToInt64(difC7), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                ' A 4-px green marker at x 350 marks the side without a bar. The mirrored marker
                ' at 186 to 190 is used when the bar goes right.
                g.DrawRectangle(pen, 350, 354, 4, 10)
            Else
                difC7 = Math.Abs(difC7)
                ' The right bar starts at x 350 and grows rightward. For example, a length of 45
                ' spans x 350 to 395.
                g.DrawRectangle(pen, 350, 354, Convert.ToInt64(difC7), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 186, 354, 4, 10)
            End If

            If Not fondoBlanco Then
                pincel = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If
            ' The C6 block repeats the C7 pattern with only the y positions changed (labels at
            ' 310, bars at 315). A layout change has to be made in every level block.
            g.DrawString("C6", FuenteNumeracion, pincel, 200, 310)
            g.DrawString("C6", FuenteNumeracion, pincel, 310, 310)
            pincel = New SolidBrush(obtenerColor(C6))
            pen = New Pen(pincel, 10)
            If esIZQ(C6) Then
                difC6 = Math.Abs(difC6)
                g.DrawRectangle(pen, 190 - Convert.ToInt64(difC6), 315, Convert.ToInt64(difC6), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 350, 315, 4, 10)
            Else
                difC6 = Math.Abs(difC6)
                g.DrawRectangle(pen, 350, 315, Convert.ToInt64(difC6), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 186, 315, 4, 10)
            End If

            If Not fondoBlanco Then
                pincel = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If
            g.DrawString("C5", FuenteNumeracion, pincel, 200, 270)
            g.DrawString("C5", FuenteNumeracion, pincel, 310, 270)
            ' The C5 bar row sits at y 274, with its colour again taken from the raw reading.
            pincel = New SolidBrush(obtenerColor(C5))
            pen = New Pen(pincel, 10)
            If esIZQ(C5) Then
                difC5 = Math.Abs(difC5)
                g.DrawRectangle(pen, 190 - Convert.ToInt64(difC5), 274, Convert.ToInt64(difC5), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 350, 274, 4, 10)
            Else
                difC5 = Math.Abs(difC5)
                g.DrawRectangle(pen, 350, 274, Convert.ToInt64(difC5), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 186, 274, 4, 10)
            End If

            If Not fondoBlanco Then
                pincel = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If
            g.DrawString("C4", FuenteNumeracion, pincel, 200, 222)
            g.DrawString("C4", FuenteNumeracion, pincel, 310, 222)
            ' The C4 row sits at y 226; its right branch takes the absolute value like the other
            ' levels.
            pincel = New SolidBrush(obtenerColor(C4))
            pen = New Pen(pincel, 10)
            If esIZQ(C4) Then
                difC4 = corregirValor(difC4)
                g.DrawRectangle(pen, 190 - Convert.ToInt64(difC4), 226, Convert.ToInt64(difC4), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 350, 226, 4, 10)
            Else
                difC4 = Math.Abs(difC4)
                g.DrawRectangle(pen, 350, 226, Convert.ToInt64(difC4), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 186, 226, 4, 10)
            End If

            If Not fondoBlanco Then
                pincel = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If
            g.DrawString("C3", FuenteNumeracion, pincel, 200, 177)
            g.DrawString("C3", FuenteNumeracion, pincel, 310, 177)
            ' The C3 row is at y 184, with labels at y 177.
            pincel = New SolidBrush(obtenerColor(C3))
            pen = New Pen(pincel, 10)
            If esIZQ(C3) Then
                difC3 = Math.Abs(difC3)
                g.DrawRectangle(pen, 190 - Convert.ToInt64(difC3), 184, Convert.ToInt64(difC3), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 350, 184, 4, 10)
            Else
                difC3 = Math.Abs(difC3)
                g.DrawRectangle(pen, 350, 184, Convert.ToInt64(difC3), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 186, 184, 4, 10)
            End If

            If Not fondoBlanco Then
                pincel = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If
            g.DrawString("C2", FuenteNumeracion, pincel, 200, 130)
            g.DrawString("C2", FuenteNumeracion, pincel, 310, 130)
            ' The C2 row is at y 134, with labels at y 130.
            pincel = New SolidBrush(obtenerColor(C2))
            pen = New Pen(pincel, 10)
            If esIZQ(C2) Then
                difC2 = Math.Abs(difC2)
                g.DrawRectangle(pen, 190 - Convert.ToInt64(difC2), 134, Convert.ToInt64(difC2), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 350, 134, 4, 10)
            Else
                difC2 = Math.Abs(difC2)
                g.DrawRectangle(pen, 350, 134, Convert.ToInt64(difC2), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 186, 134, 4, 10)
            End If

            If Not fondoBlanco Then
                pincel = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If
            g.DrawString("C1", FuenteNumeracion, pincel, 200, 87)
            g.DrawString("C1", FuenteNumeracion, pincel, 310, 87)
            ' The C1 row is at y 94, with labels at y 87.
            pincel = New SolidBrush(obtenerColor(C1))
            pen = New Pen(pincel, 10)
            If esIZQ(C1) Then
                difC1 = Math.Abs(difC1)
                g.DrawRectangle(pen, 190 - Convert.ToInt64(difC1), 94, Convert.ToInt64(difC1), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 350, 94, 4, 10)
            Else
                difC1 = Math.Abs(difC1)
                g.DrawRectangle(pen, 350, 94, Convert.ToInt64(difC1), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 186, 94, 4, 10)
            End If

            If Not fondoBlanco Then
                pincel = New System.Drawing.SolidBrush(System.Drawing.Color.Yellow)
            Else
                pincel = New SolidBrush(Color.Black)
            End If
            ' The atlas row is labelled OCC, and its right label starts at x 295 instead of 310.
            g.DrawString("OCC", FuenteNumeracion, pincel, 200, 50)
            g.DrawString("OCC", FuenteNumeracion, pincel, 295, 50)
            ' The atlas uses its own raw reading for colour and side, in the same way as the other
            ' levels.
            pincel = New SolidBrush(obtenerColor(Atlas))
            pen = New Pen(pincel, 10)
            If esIZQ(Atlas) Then
                difAtlas = Math.Abs(difAtlas)
                g.DrawRectangle(pen, 190 - Convert.ToInt64(difAtlas), 54, Convert.ToInt64(difAtlas), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 350, 54, 4, 10)
            Else
                difAtlas = Math.Abs(difAtlas)
                g.DrawRectangle(pen, 350, 54, Convert.ToInt64(difAtlas), 10)
                pincel = New SolidBrush(Color.Green)
                pen = New Pen(pincel, 10)
                g.DrawRectangle(pen, 186, 54, 4, 10)
            End If

            ' The left legend has four 40 by 6 swatches, 50 px apart, in green, yellow, orange and
            ' red. Each uses a 9-px pen, so it appears as a solid block.
            pincel = New SolidBrush(Color.Green)
            pen = New Pen(pincel, 9)
            g.DrawRectangle(pen, 6, 8, 40, 6)

            pincel = New SolidBrush(Color.Yellow)
            pen = New Pen(pincel, 9)
            g.DrawRectangle(pen, 56, 8, 40, 6)

            pincel = New SolidBrush(Color.Orange)
            pen = New Pen(pincel, 9)
            g.DrawRectangle(pen, 106, 8, 40, 6)

            pincel = New SolidBrush(Color.Red)
            pen = New Pen(pincel, 9)
            g.DrawRectangle(pen, 156, 8, 40, 6)

            ' Legend names come from the resource strings Verde, Naranja, Rojo and Amarillo, in a
            ' 7-point font. White text goes on the green, orange and red swatches.
            FuenteNumeracion = New Drawing.Font("Arial", 7, FontStyle.Regular)
            pincel = New SolidBrush(Color.White)
            g.DrawString(My.Resources.Recurso.Verde, FuenteNumeracion, pincel, 8, 6)
            g.DrawString(My.Resources.Recurso.Naranja, FuenteNumeracion, pincel, 105, 6)
            g.DrawString(My.Resources.Recurso.Rojo, FuenteNumeracion, pincel, 158, 6)
            ' The label on the yellow swatch is written in black so it stays readable.
            pincel = New SolidBrush(Color.Black)
            g.DrawString(My.Resources.Recurso.Amarillo, FuenteNumeracion, pincel, 59, 6)

            ' The right legend repeats the four colours at x 306 to 496, with numeric labels
            ' instead of names.
            pincel = New SolidBrush(Color.Green)
            pen = New Pen(pincel, 9)
            g.DrawRectangle(pen, 306, 8, 40, 6)

            pincel = New SolidBrush(Color.Yellow)
            pen = New Pen(pincel, 9)
            g.DrawRectangle(pen, 356, 8, 40, 6)


            pincel = New SolidBrush(Color.Orange)
            pen = New Pen(pincel, 9)
            g.DrawRectangle(pen, 406, 8, 40, 6)

            pincel = New SolidBrush(Color.Red)
            pen = New Pen(pincel, 9)
            g.DrawRectangle(pen, 456, 8, 40, 6)

            FuenteNumeracion = New Drawing.Font("Arial", 7, FontStyle.Regular)
            pincel = New SolidBrush(Color.White)
            ' The numbers are literal strings with a comma as decimal separator, so they do not
            ' change with the current culture.
            g.DrawString("0,2", FuenteNumeracion, pincel, 318, 6)
            g.DrawString("0,7", FuenteNumeracion, pincel, 415, 6)
            g.DrawString("1,0", FuenteNumeracion, pincel, 468, 6)
            pincel = New SolidBrush(Color.Black)
            ' "0,4" sits on the yellow swatch and is written in black, like Amarillo on the left.
            g.DrawString("0,4", FuenteNumeracion, pincel, 369, 6)
            ' The Graphics is released after the last label; the finished bitmap belongs to the
            ' caller.
            g.Dispose()

            dibujarLecturasCervical = imagen

        Catch ex As Exception
            ' Any exception, including one raised by obtenerColor, esIZQ or corregirValor, makes
            ' the function return Nothing instead of a partly drawn chart.
            dibujarLecturasCervical = Nothing
        End Try
    End Function

End Module
