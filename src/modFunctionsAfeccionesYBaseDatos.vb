' Creates a new SQLite database file from a stored schema script, and builds diagnostic images
' from per-vertebra readings ordered from sacrum/L5 up to C1. Each image function fills a reading
' array and a matching array of overlay bitmaps from the project resources, paints a base figure,
' then overlays the layer of every slot whose reading is more than 0.3 in absolute value. The
' "afecciones" variants also call limpiarlista, then ListOrganos for each drawn slot, then write
' the non-empty entries of lista as green text on the image. Any exception makes an image function
' return Nothing instead of a bitmap.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports TD500v3.Abelssoft
Imports System.Drawing.Imaging
Imports System.Drawing
Partial Module modFunctions

    ''' <summary>
    ''' Creates the file at Ruta, opens it, and runs stringCreateTablesSQLite against it. Success or
    ''' failure is reported through the shared msgError: it is "" after success, and holds the
    ''' exception text after a failure.
    ''' </summary>
    Public Function createDataBaseSQLite(ByVal Ruta As String) As Boolean
        Dim createdb As SQLite.SQLiteConnection = Nothing
        Try
            ' The connection object is created before the file, so the Finally block has something
            ' to dispose even when CreateFile or Open throws.
            createdb = New SQLite.SQLiteConnection()
            SQLite.SQLiteConnection.CreateFile(Ruta)
            ' The path is wrapped in double quotes inside the connection string, so paths that
            ' contain spaces still parse as one data source value.
            createdb.ConnectionString = String.Format("data source=""{0}""", Ruta)
            createdb.Open()
            ' The whole schema text is sent as one command on the freshly created file, so the
            ' tables exist before any other code opens the database.
            Dim cmd As New SQLite.SQLiteCommand(stringCreateTablesSQLite, createdb)
            cmd.ExecuteNonQuery()
            createdb.Close()
            msgError = ""
            createDataBaseSQLite = True
        Catch ex As SQLite.SQLiteException
            ' SQLite errors get an "Error SQLite: " prefix so callers can tell them apart from the
            ' general failures caught below, which store the bare message.
            msgError = "Error SQLite: " & ex.Message
            createDataBaseSQLite = True
        Catch ex As Exception
            msgError = ex.Message
            createDataBaseSQLite = True
        Finally
            ' Runs on every path, including the early exit from a failed Open.
            If createdb IsNot Nothing Then createdb.Dispose()
        End Try
    End Function

#Region "DIBUJOS_ORGANOS"
    ''' <summary>
    ''' Builds a 473x518 full-body image. The 25 readings run from S1 up to C1, and each one is
    ''' paired by index with the body-region overlay at the same slot of bTotal.
    ''' </summary>
    Function dibujarafeccionesTotal_1(ByVal S1 As Double, ByVal L5 As Double, ByVal L4 As Double, ByVal L3 As Double, ByVal L2 As Double, ByVal L1 As Double,
    ByVal T12 As Double, ByVal T11 As Double, ByVal T10 As Double, ByVal T9 As Double, ByVal T8 As Double, ByVal T7 As Double, ByVal T6 As Double, ByVal T5 As Double, ByVal T4 As Double, ByVal T3 As Double, ByVal T2 As Double, ByVal T1 As Double,
    ByVal C7 As Double, ByVal C6 As Double, ByVal C5 As Double, ByVal C4 As Double, ByVal C3 As Double, ByVal C2 As Double, ByVal C1 As Double) As Image

        Try
            Dim rectangulo As Rectangle
            Dim b As Bitmap
            Dim g As Graphics
            Dim valor As Double
            ' Has 26 slots (0 to 25). Slot 25 is never assigned and stays 0.0, so the loop below
            ' never draws bTotal(25).
            Dim lector(25) As Double

            rectangulo = New Rectangle(0, 0, 473, 518)
            b = New Bitmap(rectangulo.Width, rectangulo.Height)
            g = Graphics.FromImage(b)

            ' Must run before the ListOrganos calls so that lista holds only the entries for this
            ' image and not those left over from an earlier call.
            limpiarlista()

            ' The order here must match the bTotal order: lector(n) decides whether bTotal(n) is
            ' drawn. Reordering one array without the other overlays the wrong region.
            lector(0) = S1
            lector(1) = L5
            lector(2) = L4
            lector(3) = L3
            lector(4) = L2
            lector(5) = L1
            lector(6) = T12
            lector(7) = T11
            lector(8) = T10
            lector(9) = T9
            lector(10) = T8
            lector(11) = T7
            lector(12) = T6
            lector(13) = T5
            lector(14) = T4
            lector(15) = T3
            lector(16) = T2
            lector(17) = T1
            lector(18) = C7
            lector(19) = C6
            lector(20) = C5
            lector(21) = C4
            lector(22) = C3
            lector(23) = C2
            lector(24) = C1

            ' Slots 0 to 24 are region overlays, 25 is never drawn, and 26 is the base body that
            ' is painted first.
            Dim bTotal(27) As Bitmap


            bTotal(0) = New Bitmap(My.Resources.S_1)
            bTotal(1) = New Bitmap(My.Resources.L5_1)
            bTotal(2) = New Bitmap(My.Resources.L4_1)
            bTotal(3) = New Bitmap(My.Resources.L3_1)
            bTotal(4) = New Bitmap(My.Resources.L2_1)
            bTotal(5) = New Bitmap(My.Resources.L1_1)
            bTotal(6) = New Bitmap(My.Resources.T12_1)
            bTotal(7) = New Bitmap(My.Resources.T11_1)
            bTotal(8) = New Bitmap(My.Resources.T10_1)
            bTotal(9) = New Bitmap(My.Resources.T9_1)
            bTotal(10) = New Bitmap(My.Resources.T8_1)
            bTotal(11) = New Bitmap(My.Resources.T7_1)
            bTotal(12) = New Bitmap(My.Resources.T6_1)
            bTotal(13) = New Bitmap(My.Resources.T5_1)
            bTotal(14) = New Bitmap(My.Resources.T4_1)
            bTotal(15) = New Bitmap(My.Resources.T3_1)
            bTotal(16) = New Bitmap(My.Resources.T2_1)
            bTotal(17) = New Bitmap(My.Resources.T1_1)
            bTotal(18) = New Bitmap(My.Resources.C7_1)
            bTotal(19) = New Bitmap(My.Resources.C6_1)
            bTotal(20) = New Bitmap(My.Resources.C5_1)
            bTotal(21) = New Bitmap(My.Resources.C4_1)
            bTotal(22) = New Bitmap(My.Resources.C3_1)
            bTotal(23) = New Bitmap(My.Resources.C2_1)
            bTotal(24) = New Bitmap(My.Resources.C1_1)
            bTotal(25) = New Bitmap(My.Resources.C1_1)
            bTotal(26) = New Bitmap(My.Resources.CUERPO)


            ' The base goes down first so every overlay that follows is drawn on top of it. Each
            ' DrawImage copies the top-left 473x518 area of its source to the canvas origin.
            g.DrawImage(bTotal(26), 0, 0, rectangulo, GraphicsUnit.Pixel)

            For n As Integer = 0 To 25

                valor = lector(n)
                ' Takes the absolute value, so negative and positive readings count alike. For
                ' example, -0.5 becomes 0.5 and is drawn, and -0.3 becomes 0.3 and is not.
                If valor <= 0 Then
                    valor = valor * -1
                End If
                ' The threshold is strict: a reading of exactly 0.3 is skipped. Layers are drawn
                ' in index order, so a cervical overlay covers a lumbar one wherever the two
                ' overlap.
                If valor > 0.3 Then
                    ' Passes the slot index and the region name "total", so ListOrganos receives
                    ' the same index that picks the overlay.
                    ListOrganos(n, "total")
                    g.DrawImage(bTotal((n)), 0, 0, rectangulo, GraphicsUnit.Pixel)
                End If
            Next
            Dim f As New Font("Microsoft Sans Serif", 11, FontStyle.Bold)
            Dim sbrush2 As New SolidBrush(Color.Green)
            Dim p2 As New Pen(sbrush2, 8)
            ' The text column starts at x=270, y=40 and moves down 25 pixels per entry. For
            ' example, three non-empty entries land at y 40, 65 and 90.
            Dim posy As Integer = 40
            For n As Integer = 0 To 20
                ' Empty entries are skipped without advancing posy, so gaps in lista do not leave
                ' blank lines. Only indexes 0 to 20 are read.
                If lista(n) <> "" Then
                    g.DrawString(lista(n), f, sbrush2, 270, posy)
                    posy += 25
                End If
            Next
            ' The overlays have already been drawn into b, so they can be released here. b itself
            ' is returned and is not disposed, so the caller owns it.
            g.Dispose()
            For n As Integer = 0 To 26
                bTotal(n).Dispose()
            Next
            f.Dispose()
            sbrush2.Dispose()
            p2.Dispose()

            dibujarafeccionesTotal_1 = b

        Catch ex As Exception
            ' Any failure while loading resources or drawing yields Nothing, so callers must check
            ' for Nothing before using the result.
            dibujarafeccionesTotal_1 = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Builds a 387x467 nervous-system image. Every active slot adds two layers: a spine segment
    ''' offset to x=270, and a nerve overlay at the origin.
    ''' </summary>
    Function dibujarsistemanerviosoTotal_1(ByVal S1 As Double, ByVal L5 As Double, ByVal L4 As Double, ByVal L3 As Double, ByVal L2 As Double, ByVal L1 As Double,
    ByVal T12 As Double, ByVal T11 As Double, ByVal T10 As Double, ByVal T9 As Double, ByVal T8 As Double, ByVal T7 As Double, ByVal T6 As Double, ByVal T5 As Double, ByVal T4 As Double, ByVal T3 As Double, ByVal T2 As Double, ByVal T1 As Double,
    ByVal C7 As Double, ByVal C6 As Double, ByVal C5 As Double, ByVal C4 As Double, ByVal C3 As Double, ByVal C2 As Double, ByVal C1 As Double) As Image
        Try
            Dim rectangulo As Rectangle
            Dim b As Bitmap
            Dim g As Graphics

            Dim valor As Double
            Dim lector(25) As Double
            rectangulo = New Rectangle(0, 0, 387, 467)
            b = New Bitmap(rectangulo.Width, rectangulo.Height)
            g = Graphics.FromImage(b)

            limpiarlista()

            lector(0) = S1
            lector(1) = L5
            lector(2) = L4
            lector(3) = L3
            lector(4) = L2
            lector(5) = L1
            lector(6) = T12
            lector(7) = T11
            lector(8) = T10
            lector(9) = T9
            lector(10) = T8
            lector(11) = T7
            lector(12) = T6
            lector(13) = T5
            lector(14) = T4
            lector(15) = T3
            lector(16) = T2
            lector(17) = T1
            lector(18) = C7
            lector(19) = C6
            lector(20) = C5
            lector(21) = C4
            lector(22) = C3
            lector(23) = C2
            lector(24) = C1
            ' bBase and bNerves share their indexing with lector. Slot 26 of each array holds the
            ' base layer, and slot 25 pairs with the unassigned lector(25), which stays 0.
            Dim bNerves(27) As Bitmap
            Dim bBase(27) As Bitmap

            bBase(0) = New Bitmap(My.Resources.SACR_spine)
            bBase(1) = New Bitmap(My.Resources.L5_spine)
            bBase(2) = New Bitmap(My.Resources.L4_spine)
            bBase(3) = New Bitmap(My.Resources.L3_spine)
            bBase(4) = New Bitmap(My.Resources.L2_spine)
            bBase(5) = New Bitmap(My.Resources.L1_spine)
            bBase(6) = New Bitmap(My.Resources.T12_spine)
            bBase(7) = New Bitmap(My.Resources.T11_spine)
            bBase(8) = New Bitmap(My.Resources.T10_spine)
            bBase(9) = New Bitmap(My.Resources.T9_spine)
            bBase(10) = New Bitmap(My.Resources.T7_spine)
            bBase(11) = New Bitmap(My.Resources.T7_spine)
            bBase(12) = New Bitmap(My.Resources.T6_spine)
            bBase(13) = New Bitmap(My.Resources.T5_spine)
            bBase(14) = New Bitmap(My.Resources.T4_spine)
            bBase(15) = New Bitmap(My.Resources.T3_spine)
            bBase(16) = New Bitmap(My.Resources.T2_spine)
            bBase(17) = New Bitmap(My.Resources.T1_spine)
            bBase(18) = New Bitmap(My.Resources.C7_spine)
            bBase(19) = New Bitmap(My.Resources.C6_spine)
            bBase(20) = New Bitmap(My.Resources.C5_spine)
            bBase(21) = New Bitmap(My.Resources.C4_spine)
            bBase(22) = New Bitmap(My.Resources.C3_spine)
            bBase(23) = New Bitmap(My.Resources.C2_spine)
            bBase(24) = New Bitmap(My.Resources.C1_spine)
            bBase(25) = New Bitmap(My.Resources.C1_spine)

            bBase(26) = New Bitmap(My.Resources.spine)


            bNerves(0) = New Bitmap(My.Resources.SACR_nerves)
            bNerves(1) = New Bitmap(My.Resources.L5_nerves)
            bNerves(2) = New Bitmap(My.Resources.L4_nerves)
            bNerves(3) = New Bitmap(My.Resources.L3_nerves)
            bNerves(4) = New Bitmap(My.Resources.L2_nerves)
            bNerves(5) = New Bitmap(My.Resources.L1_nerves)
            bNerves(6) = New Bitmap(My.Resources.T12_nerves)
            bNerves(7) = New Bitmap(My.Resources.T11_nerves)
            bNerves(8) = New Bitmap(My.Resources.T10_nerves)
            bNerves(9) = New Bitmap(My.Resources.T9_nerves)
            bNerves(10) = New Bitmap(My.Resources.T7_nerves)
            bNerves(11) = New Bitmap(My.Resources.T7_nerves)
            bNerves(12) = New Bitmap(My.Resources.T6_nerves)
            bNerves(13) = New Bitmap(My.Resources.T5_nerves)
            bNerves(14) = New Bitmap(My.Resources.T4_nerves)
            bNerves(15) = New Bitmap(My.Resources.T3_nerves)
            bNerves(16) = New Bitmap(My.Resources.T2_nerves)
            bNerves(17) = New Bitmap(My.Resources.T1_nerves)
            bNerves(18) = New Bitmap(My.Resources.C7_nerves)
            bNerves(19) = New Bitmap(My.Resources.C6_nerves)
            bNerves(20) = New Bitmap(My.Resources.C5_nerves)
            bNerves(21) = New Bitmap(My.Resources.C4_nerves)
            bNerves(22) = New Bitmap(My.Resources.C3_nerves)
            bNerves(23) = New Bitmap(My.Resources.C2_nerves)
            bNerves(24) = New Bitmap(My.Resources.C1_nerves)
            bNerves(25) = New Bitmap(My.Resources.C1_nerves)
            bNerves(26) = New Bitmap(My.Resources.nerves001)

            ' Spine layers are placed at x=270 on a canvas 387 pixels wide, so only their leftmost
            ' 117 columns (387 - 270) fall inside the image.
            Dim X, Y As Integer
            X = 270
            Y = 0
            ' Both base layers are painted before the loop, so every active segment overlays the
            ' full spine and the full nerve drawing.
            g.DrawImage(bBase(26), X, Y, rectangulo, GraphicsUnit.Pixel)
            g.DrawImage(bNerves(26), 0, 0, rectangulo, GraphicsUnit.Pixel)
            For n As Integer = 0 To 25

                valor = lector(n)
                If valor <= 0 Then
                    valor = valor * -1
                End If
                ' The spine segment and the nerve overlay for a slot are always drawn together,
                ' using the same absolute-value and 0.3 test as the body image.
                If valor > 0.3 Then
                    g.DrawImage(bBase(n), X, Y, rectangulo, GraphicsUnit.Pixel)
                    g.DrawImage(bNerves(n), 0, 0, rectangulo, GraphicsUnit.Pixel)
                End If

            Next
            ' The layers are released after drawing, and b goes to the caller. This variant never
            ' touches lista, so its limpiarlista call only clears the list.
            g.Dispose()
            For n As Integer = 0 To 26
                bBase(n).Dispose()
                bNerves(n).Dispose()
            Next

            dibujarsistemanerviosoTotal_1 = b

        Catch ex As Exception
            ' Returns Nothing on any exception, as the other image functions do.
            dibujarsistemanerviosoTotal_1 = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Cervical-only body image on a 387x467 canvas. The seven readings run from C7 (index 0) up to
    ''' C1 (index 6), and ListOrganos is called with the region name "cervical".
    ''' </summary>
    Function dibujarafeccionesCervical_1(ByVal C7 As Double, ByVal C6 As Double, ByVal C5 As Double, ByVal C4 As Double, ByVal C3 As Double, ByVal C2 As Double, ByVal C1 As Double) As Image
        Try

            Dim rectangulo As Rectangle
            Dim b As Bitmap
            Dim g As Graphics
            Dim valor As Double
            ' Has exactly seven slots, 0 to 6, so each slot is assigned and the loop below reads
            ' no default zero.
            Dim lector(6) As Double

            rectangulo = New Rectangle(0, 0, 387, 467)
            b = New Bitmap(rectangulo.Width, rectangulo.Height)
            g = Graphics.FromImage(b)

            limpiarlista()

            limpiarlista()
            lector(0) = C7
            lector(1) = C6
            lector(2) = C5
            lector(3) = C4
            lector(4) = C3
            lector(5) = C2
            lector(6) = C1

            ' Index 7 is never filled. The loop stops at 6, so that Nothing slot is never drawn.
            Dim bCervical(7) As Bitmap


            bCervical(0) = New Bitmap(My.Resources.C7_1)
            bCervical(1) = New Bitmap(My.Resources.C6_1)
            bCervical(2) = New Bitmap(My.Resources.C5_1)
            bCervical(3) = New Bitmap(My.Resources.C4_1)
            bCervical(4) = New Bitmap(My.Resources.C3_1)
            bCervical(5) = New Bitmap(My.Resources.C2_1)
            bCervical(6) = New Bitmap(My.Resources.C1_1)
            ' The same base body as the full image, painted first so the cervical overlays stack
            ' on it.
            Dim bcuerpo As New Bitmap(My.Resources.CUERPO)

            g.DrawImage(bcuerpo, 0, 0, rectangulo, GraphicsUnit.Pixel)
            For n As Integer = 0 To 6

                valor = lector(n)
                If valor <= 0 Then
                    valor = valor * -1
                End If
                If valor > 0.3 Then
                    ' Here the index is local to the cervical list: 0 means C7 and 6 means C1. It
                    ' is not the index used in the full-body function.
                    ListOrganos(n, "cervical")
                    g.DrawImage(bCervical(n), 0, 0, rectangulo, GraphicsUnit.Pixel)
                End If
            Next

            Dim f As New Font("Microsoft Sans Serif", 11, FontStyle.Bold)
            Dim sbrush2 As New SolidBrush(Color.Green)
            Dim p2 As New Pen(sbrush2, 8)

            ' Same text layout as the full image: x=270, starting at y=40, 25 pixels per non-empty
            ' entry.
            Dim posy As Integer = 40
            For n As Integer = 0 To 20
                If lista(n) <> "" Then
                    g.DrawString(lista(n), f, sbrush2, 270, posy)
                    posy += 25
                End If
            Next

            ' b goes to the caller, who owns it.
            dibujarafeccionesCervical_1 = b

        Catch ex As Exception
            dibujarafeccionesCervical_1 = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Cervical nervous-system image. Spine and nerve overlays use the same X=270 and origin
    ''' placement as the full version, with the full spine and nerves at slot 8.
    ''' </summary>
    Function dibujarsistemanerviosoCervical_1(ByVal C7 As Double, ByVal C6 As Double, ByVal C5 As Double, ByVal C4 As Double, ByVal C3 As Double, ByVal C2 As Double, ByVal C1 As Double) As Image
        Try

            Dim rectangulo As Rectangle
            Dim b As Bitmap
            Dim g As Graphics

            Dim valor As Double
            ' Slot 7 is never assigned and stays 0, so the loop's last pass, which pairs it with
            ' the duplicate C1 layers at index 7, draws nothing.
            Dim lector(7) As Double
            rectangulo = New Rectangle(0, 0, 387, 467)
            b = New Bitmap(rectangulo.Width, rectangulo.Height)
            g = Graphics.FromImage(b)

            limpiarlista()

            Dim bNerves(8) As Bitmap
            Dim bBase(8) As Bitmap

            lector(0) = C7
            lector(1) = C6
            lector(2) = C5
            lector(3) = C4
            lector(4) = C3
            lector(5) = C2
            lector(6) = C1
            bBase(0) = New Bitmap(My.Resources.C7_spine)
            bBase(1) = New Bitmap(My.Resources.C6_spine)
            bBase(2) = New Bitmap(My.Resources.C5_spine)
            bBase(3) = New Bitmap(My.Resources.C4_spine)
            bBase(4) = New Bitmap(My.Resources.C3_spine)
            bBase(5) = New Bitmap(My.Resources.C2_spine)
            bBase(6) = New Bitmap(My.Resources.C1_spine)
            bBase(7) = New Bitmap(My.Resources.C1_spine)
            bBase(8) = New Bitmap(My.Resources.spine)

            bNerves(0) = New Bitmap(My.Resources.C7_nerves)
            bNerves(1) = New Bitmap(My.Resources.C6_nerves)
            bNerves(2) = New Bitmap(My.Resources.C5_nerves)
            bNerves(3) = New Bitmap(My.Resources.C4_nerves)
            bNerves(4) = New Bitmap(My.Resources.C3_nerves)
            bNerves(5) = New Bitmap(My.Resources.C2_nerves)
            bNerves(6) = New Bitmap(My.Resources.C1_nerves)
            bNerves(7) = New Bitmap(My.Resources.C1_nerves)
            bNerves(8) = New Bitmap(My.Resources.nerves001)

            Dim X, Y As Integer
            X = 270
            Y = 0
            ' Index 8 holds the full spine and nerve drawings, which are painted before any
            ' segment is overlaid.
            g.DrawImage(bBase(8), X, Y, rectangulo, GraphicsUnit.Pixel)

            g.DrawImage(bNerves(8), 0, 0, rectangulo, GraphicsUnit.Pixel)
            ' Covers indexes 0 to 7 and never reaches the base layers at index 8.
            For n As Integer = 0 To 7

                valor = lector(n)
                If valor <= 0 Then
                    valor = valor * -1
                End If
                If valor > 0.3 Then
                    g.DrawImage(bBase(n), X, Y, rectangulo, GraphicsUnit.Pixel)
                    g.DrawImage(bNerves(n), 0, 0, rectangulo, GraphicsUnit.Pixel)
                End If

            Next

            dibujarsistemanerviosoCervical_1 = b

        Catch ex As Exception
            ' Returns Nothing on any exception.
            dibujarsistemanerviosoCervical_1 = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Lumbar-only body image. The six readings run from S1 (index 0) to L1 (index 5), and
    ''' ListOrganos is called with the region name "lumbar".
    ''' </summary>
    Function dibujarafeccionesLumbar_1(ByVal S1 As Double, ByVal L5 As Double, ByVal L4 As Double, ByVal L3 As Double, ByVal L2 As Double, ByVal L1 As Double) As Image
        Try

            Dim rectangulo As Rectangle
            Dim b As Bitmap
            Dim g As Graphics
            Dim valor As Double

            ' Slot 6 is never assigned and stays 0. The loop below reaches n=6, but the 0.3 test
            ' keeps the empty bLumbar(6) from being drawn. Assigning a value above 0.3 there would
            ' pass Nothing to DrawImage, and the Catch would then return Nothing.
            Dim lector(6) As Double
            rectangulo = New Rectangle(0, 0, 387, 467)
            b = New Bitmap(rectangulo.Width, rectangulo.Height)
            g = Graphics.FromImage(b)

            limpiarlista()
            lector(0) = S1
            lector(1) = L5

            lector(2) = L4
            lector(3) = L3
            lector(4) = L2
            lector(5) = L1

            Dim bLumbar(6) As Bitmap

            bLumbar(0) = New Bitmap(My.Resources.S_1)
            bLumbar(1) = New Bitmap(My.Resources.L5_1)
            bLumbar(2) = New Bitmap(My.Resources.L4_1)
            bLumbar(3) = New Bitmap(My.Resources.L3_1)
            bLumbar(4) = New Bitmap(My.Resources.L2_1)
            bLumbar(5) = New Bitmap(My.Resources.L1_1)
            Dim bcuerpo As New Bitmap(My.Resources.CUERPO)

            g.DrawImage(bcuerpo, 0, 0, rectangulo, GraphicsUnit.Pixel)
            ' Runs over seven slots even though only six readings are filled; the last pass is
            ' inert because lector(6) is 0.
            For n As Integer = 0 To 6

                valor = lector(n)
                If valor <= 0 Then
                    valor = valor * -1
                End If
                If valor > 0.3 Then
                    ListOrganos(n, "lumbar")
                    g.DrawImage(bLumbar(n), 0, 0, rectangulo, GraphicsUnit.Pixel)
                End If
            Next

            ' The text is drawn after the overlays, so the labels stay readable on top of the body
            ' image.
            Dim f As New Font("Microsoft Sans Serif", 11, FontStyle.Bold)
            Dim sbrush2 As New SolidBrush(Color.Green)
            Dim p2 As New Pen(sbrush2, 8)

            Dim posy As Integer = 40
            For n As Integer = 0 To 20
                If lista(n) <> "" Then
                    g.DrawString(lista(n), f, sbrush2, 270, posy)
                    posy += 25
                End If
            Next

            dibujarafeccionesLumbar_1 = b

        Catch ex As Exception
            dibujarafeccionesLumbar_1 = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lumbar nervous-system image. Unlike the other variants, the full spine and the full nerve
    ''' drawing sit at index 6, right after the L1 layers, and not in a separate trailing slot.
    ''' </summary>
    Function dibujarsistemanerviosoLumbar_1(ByVal S1 As Double, ByVal L5 As Double, ByVal L4 As Double, ByVal L3 As Double, ByVal L2 As Double, ByVal L1 As Double) As Image
        Try

            Dim rectangulo As Rectangle
            Dim b As Bitmap
            Dim g As Graphics

            Dim valor As Double

            rectangulo = New Rectangle(0, 0, 387, 467)
            b = New Bitmap(rectangulo.Width, rectangulo.Height)
            g = Graphics.FromImage(b)

            limpiarlista()

            Dim bNerves(7) As Bitmap
            Dim bBase(7) As Bitmap

            ' lector(6) stays 0. Because the loop reaches n=6, this is what stops the base layers
            ' at index 6 from being drawn a second time over the segments.
            Dim lector(6) As Double

            lector(0) = S1
            lector(1) = L5
            lector(2) = L4
            lector(3) = L3
            lector(4) = L2
            lector(5) = L1


            bBase(0) = New Bitmap(My.Resources.SACR_spine)
            bBase(1) = New Bitmap(My.Resources.L5_spine)
            bBase(2) = New Bitmap(My.Resources.L4_spine)
            bBase(3) = New Bitmap(My.Resources.L3_spine)
            bBase(4) = New Bitmap(My.Resources.L2_spine)
            bBase(5) = New Bitmap(My.Resources.L1_spine)
            bBase(6) = New Bitmap(My.Resources.spine)

            bNerves(0) = New Bitmap(My.Resources.SACR_nerves)
            bNerves(1) = New Bitmap(My.Resources.L5_nerves)
            bNerves(2) = New Bitmap(My.Resources.L4_nerves)
            bNerves(3) = New Bitmap(My.Resources.L3_nerves)
            bNerves(4) = New Bitmap(My.Resources.L2_nerves)
            bNerves(5) = New Bitmap(My.Resources.L1_nerves)
            bNerves(6) = New Bitmap(My.Resources.nerves001)

            Dim X, Y As Integer
            X = 270
            Y = 0
            ' The base layers at index 6 are painted first, and the X=270 offset leaves 117
            ' visible columns of the spine, as in the other nervous-system images.
            g.DrawImage(bBase(6), X, Y, rectangulo, GraphicsUnit.Pixel)
            g.DrawImage(bNerves(6), 0, 0, rectangulo, GraphicsUnit.Pixel)
            For n As Integer = 0 To 6

                valor = lector(n)
                If valor <= 0 Then
                    valor = valor * -1
                End If
                ' The same strict 0.3 test on the absolute value. For example, a reading of 0.31
                ' for L4 draws bBase(2) and bNerves(2).
                If valor > 0.3 Then
                    g.DrawImage(bBase(n), X, Y, rectangulo, GraphicsUnit.Pixel)
                    g.DrawImage(bNerves(n), 0, 0, rectangulo, GraphicsUnit.Pixel)

                End If

            Next

            dibujarsistemanerviosoLumbar_1 = b

        Catch ex As Exception
            ' Returns Nothing on any exception, like every image function in this module.
            dibujarsistemanerviosoLumbar_1 = Nothing
        End Try
    End Function
#End Region

End Module
