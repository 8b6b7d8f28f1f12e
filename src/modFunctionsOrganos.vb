Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SQLite
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Partial Module modFunctions

    ''' <summary>
    ''' This routine only writes slots and never clears them, so names from an earlier call stay
    ''' unless limpiarlista runs first. An index with no matching case, or a chart type other than
    ''' the four listed, leaves the array unchanged.
    ''' </summary>
    Public Sub ListOrganos(ByVal idOrden As Integer, ByVal tipoGrafico As String)
        ' The chart type is compared against four strings; any other value falls through every
        ' branch and writes nothing.
        If tipoGrafico = "total" Then
            ' Each organ keeps one fixed slot in every branch, CEREBRO in 0 through VEJIGA in 19.
            ' A caller can therefore read a slot by position and find either that organ's name or
            ' whatever the slot held before.
            Select Case idOrden
                ' Index 24 is the top of the "total" scale and fills all twenty slots. Lower
                ' indexes fill only the organs at that position.
                Case 24
                    lista(0) = "CEREBRO"
                    lista(1) = "OJOS"
                    lista(2) = "PALETA NASAL"
                    lista(3) = "SENO NASAL"
                    lista(4) = "SUBMAXILAR"
                    lista(5) = "SUBLINGUAL"
                    lista(6) = "PAROTIDA"
                    lista(7) = "TIROIDES"
                    lista(8) = "PULMONES"
                    lista(9) = "CAROTIDA"
                    lista(10) = "CORAZON"
                    lista(11) = "BAZO"
                    lista(12) = "ESTOMAGO"
                    lista(13) = "RIÑON"
                    lista(14) = "HÍGADO"
                    lista(15) = "PANCREAS"
                    lista(16) = "SUPRARRENAL"
                    lista(17) = "INTESTINO DELGADO"
                    lista(18) = "INTESTINO GRUESO"
                    lista(19) = "VEJIGA"

                ' Index 23 writes only slots 0 to 3, and the rest keep their earlier values. For
                ' example, running 24 and then 23 without limpiarlista still leaves all twenty
                ' names filled.
                Case 23
                    lista(0) = "CEREBRO"
                    lista(1) = "OJOS"
                    lista(2) = "PALETA NASAL"
                    lista(3) = "SENO NASAL"
                ' Index 22 is index 23 without slot 0, so after limpiarlista the CEREBRO slot
                ' stays empty.
                Case 22
                    lista(1) = "OJOS"
                    lista(2) = "PALETA NASAL"
                    lista(3) = "SENO NASAL"
                ' Index 21 is index 22 plus the two names in slots 4 and 5.
                Case 21
                    lista(1) = "OJOS"
                    lista(2) = "PALETA NASAL"
                    lista(3) = "SENO NASAL"
                    lista(4) = "SUBMAXILAR"
                    lista(5) = "SUBLINGUAL"
                ' Indexes 20 and 19 overlap by two slots: 20 fills slots 4 to 6, and 19 fills
                ' slots 5 to 7.
                Case 20
                    lista(4) = "SUBMAXILAR"
                    lista(5) = "SUBLINGUAL"
                    lista(6) = "PAROTIDA"
                Case 19
                    lista(5) = "SUBLINGUAL"
                    lista(6) = "PAROTIDA"
                    lista(7) = "TIROIDES"
                ' Index 18 fills slots 7 and 8, the same pair that cervical index 0 writes.
                Case 18
                    lista(7) = "TIROIDES"
                    lista(8) = "PULMONES"
                ' Indexes 17 and 16 write the same four slots, 6 and 8 to 10, and leave slot 7
                ' untouched. Index 15 writes those four and adds slot 12.
                Case 17
                    lista(6) = "PAROTIDA"
                    lista(8) = "PULMONES"
                    lista(9) = "CAROTIDA"
                    lista(10) = "CORAZON"
                Case 16
                    lista(6) = "PAROTIDA"
                    lista(8) = "PULMONES"
                    lista(9) = "CAROTIDA"
                    lista(10) = "CORAZON"
                Case 15
                    lista(6) = "PAROTIDA"
                    lista(8) = "PULMONES"
                    lista(9) = "CAROTIDA"
                    lista(10) = "CORAZON"
                    lista(12) = "ESTOMAGO"
                ' Indexes 14 down to 4 each write a single slot. Indexes 14 and 10 both write
                ' HÍGADO into slot 14, so they give the same result.
                Case 14
                    lista(14) = "HÍGADO"
                Case 13
                    lista(12) = "ESTOMAGO"
                ' Indexes 12, 11, 9 and 8 are the only cases below 24 that write PANCREAS, BAZO,
                ' SUPRARRENAL and INTESTINO DELGADO respectively. Slots 15, 11, 16 and 17 are
                ' otherwise filled only by index 24.
                Case 12
                    lista(15) = "PANCREAS"
                Case 11
                    lista(11) = "BAZO"
                Case 10
                    lista(14) = "HÍGADO"
                Case 9
                    lista(16) = "SUPRARRENAL"
                Case 8
                    lista(17) = "INTESTINO DELGADO"
                ' Indexes 7 and 6 both write RIÑON into slot 13 and differ in nothing.
                Case 7
                    lista(13) = "RIÑON"
                Case 6
                    lista(13) = "RIÑON"
                ' Indexes 5 and 4 write only slot 18, while indexes 3 down to 0 also write slot
                ' 19. The lumbar branch repeats these same six cases.
                Case 5
                    lista(18) = "INTESTINO GRUESO"
                Case 4
                    lista(18) = "INTESTINO GRUESO"
                Case 3
                    lista(18) = "INTESTINO GRUESO"
                    lista(19) = "VEJIGA"
                Case 2
                    lista(18) = "INTESTINO GRUESO"
                    lista(19) = "VEJIGA"
                Case 1
                    lista(18) = "INTESTINO GRUESO"
                    lista(19) = "VEJIGA"
                Case 0
                    lista(18) = "INTESTINO GRUESO"
                    lista(19) = "VEJIGA"
            End Select
        ElseIf tipoGrafico = "fosas" Then
            ' This chart ignores idOrden and always fills all twenty slots.
            lista(0) = "CEREBRO"
            ' The names and slots here match total index 24 and cervical index 6 exactly, so the
            ' three paths leave the same twenty values.
            lista(1) = "OJOS"
            lista(2) = "PALETA NASAL"
            lista(3) = "SENO NASAL"
            lista(4) = "SUBMAXILAR"
            lista(5) = "SUBLINGUAL"
            lista(6) = "PAROTIDA"
            lista(7) = "TIROIDES"
            lista(8) = "PULMONES"
            lista(9) = "CAROTIDA"
            lista(10) = "CORAZON"
            lista(11) = "BAZO"
            lista(12) = "ESTOMAGO"
            lista(13) = "RIÑON"
            lista(14) = "HÍGADO"
            lista(15) = "PANCREAS"
            lista(16) = "SUPRARRENAL"
            lista(17) = "INTESTINO DELGADO"
            lista(18) = "INTESTINO GRUESO"
            lista(19) = "VEJIGA"

        ElseIf tipoGrafico = "cervical" Then
            ' The cervical scale 0 to 6 gives the same names as "total" 18 to 24. For example,
            ' cervical 3 matches total 21 and fills slots 1 to 5.
            Select Case idOrden

                ' Cervical 6 fills all twenty slots, reaching down to slot 19 just as total 24
                ' does.
                Case 6
                    lista(0) = "CEREBRO"
                    lista(1) = "OJOS"
                    lista(2) = "PALETA NASAL"
                    lista(3) = "SENO NASAL"
                    lista(4) = "SUBMAXILAR"
                    lista(5) = "SUBLINGUAL"
                    lista(6) = "PAROTIDA"
                    lista(7) = "TIROIDES"
                    lista(8) = "PULMONES"
                    lista(9) = "CAROTIDA"
                    lista(10) = "CORAZON"
                    lista(11) = "BAZO"
                    lista(12) = "ESTOMAGO"
                    lista(13) = "RIÑON"
                    lista(14) = "HÍGADO"
                    lista(15) = "PANCREAS"
                    lista(16) = "SUPRARRENAL"
                    lista(17) = "INTESTINO DELGADO"
                    lista(18) = "INTESTINO GRUESO"
                    lista(19) = "VEJIGA"
                ' Cervical 5 fills only slots 0 to 3. Like the cases below it, it relies on
                ' limpiarlista to remove names a higher index left behind.
                Case 5
                    lista(0) = "CEREBRO"
                    lista(1) = "OJOS"
                    lista(2) = "PALETA NASAL"
                    lista(3) = "SENO NASAL"
                Case 4
                    lista(1) = "OJOS"
                    lista(2) = "PALETA NASAL"
                    lista(3) = "SENO NASAL"
                Case 3
                    lista(1) = "OJOS"
                    lista(2) = "PALETA NASAL"
                    lista(3) = "SENO NASAL"
                    lista(4) = "SUBMAXILAR"
                    lista(5) = "SUBLINGUAL"
                Case 2
                    lista(4) = "SUBMAXILAR"
                    lista(5) = "SUBLINGUAL"
                    lista(6) = "PAROTIDA"
                Case 1
                    lista(5) = "SUBLINGUAL"
                    lista(6) = "PAROTIDA"
                    lista(7) = "TIROIDES"
                Case 0
                    lista(7) = "TIROIDES"
                    lista(8) = "PULMONES"
            End Select
        ElseIf tipoGrafico = "lumbar" Then

            ' The lumbar scale 0 to 5 gives the same names as "total" 0 to 5.
            Select Case idOrden

                ' Lumbar never writes slots 0 to 17, so after limpiarlista only slot 18, or slots
                ' 18 and 19, can hold a name.
                Case 5
                    lista(18) = "INTESTINO GRUESO"
                Case 4
                    lista(18) = "INTESTINO GRUESO"
                Case 3
                    lista(18) = "INTESTINO GRUESO"
                    lista(19) = "VEJIGA"
                Case 2
                    lista(18) = "INTESTINO GRUESO"
                    lista(19) = "VEJIGA"
                Case 1
                    lista(18) = "INTESTINO GRUESO"
                    lista(19) = "VEJIGA"
                Case 0
                    lista(18) = "INTESTINO GRUESO"
                    lista(19) = "VEJIGA"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Worked case: calling total 23 and then total 20 without this in between leaves slots 0 to 6
    ''' filled. With this call in between, only slots 4 to 6 hold names.
    ''' </summary>
    Public Sub limpiarlista()
        ' The loop runs to 20, one past the last slot ListOrganos writes, so the array needs an
        ' upper bound of at least 20. With an upper bound of 19 this throws
        ' IndexOutOfRangeException. Cleared slots hold empty strings, not Nothing.
        For i As Integer = 0 To 20
            ' Each pass overwrites the slot whatever it held, so calling this twice gives the same
            ' result as calling it once.
            lista(i) = ""
        Next
    End Sub

End Module
