' Declares the designer half of a partial Windows Forms form: Friend WithEvents control fields for
' repeated groups of pre and post picture boxes, add and remove buttons and time labels numbered 4
' to 6, plus language and option menu items, scan buttons and an image list. WithEvents lets
' handler methods in the other parts of the partial class bind to these controls through Handles
' clauses. The Public fields at the end hold the selected reading and one Integer per pre and post
' slot, shared state that any code holding the form can read or write. The control fields start as
' Nothing until code assigns them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPacientes
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each numbered group repeats one pattern: remove and add buttons for post and pre, two time
    ''' labels, two caption labels and two picture boxes, so handlers for a group must use the
    ''' matching digit suffix.
    ''' </summary>
    Friend WithEvents cmdQuitPost4 As System.Windows.Forms.Button
    Friend WithEvents cmdAddPost4 As System.Windows.Forms.Button
    Friend WithEvents cmdQuitPre4 As System.Windows.Forms.Button
    Friend WithEvents cmdAddPre4 As System.Windows.Forms.Button
    Friend WithEvents lblHoraPost4 As System.Windows.Forms.Label
    Friend WithEvents lblHoraPre4 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents picPre4 As System.Windows.Forms.PictureBox
    Friend WithEvents picPost4 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A panel field opens groups 5 and 6, so the controls after it carry the next number.
    ''' </summary>
    Friend WithEvents panelLectura5 As System.Windows.Forms.Panel
    Friend WithEvents cmdQuitPost5 As System.Windows.Forms.Button
    Friend WithEvents cmdAddPost5 As System.Windows.Forms.Button
    Friend WithEvents cmdQuitPre5 As System.Windows.Forms.Button
    Friend WithEvents cmdAddPre5 As System.Windows.Forms.Button
    Friend WithEvents lblHoraPost5 As System.Windows.Forms.Label
    Friend WithEvents lblHoraPre5 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents picPre5 As System.Windows.Forms.PictureBox
    Friend WithEvents picPost5 As System.Windows.Forms.PictureBox
    Friend WithEvents panelLectura6 As System.Windows.Forms.Panel
    Friend WithEvents cmdQuitPost6 As System.Windows.Forms.Button
    Friend WithEvents cmdAddPost6 As System.Windows.Forms.Button
    Friend WithEvents cmdQuitPre6 As System.Windows.Forms.Button
    Friend WithEvents cmdAddPre6 As System.Windows.Forms.Button
    Friend WithEvents lblHoraPost6 As System.Windows.Forms.Label
    Friend WithEvents lblHoraPre6 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents picPre6 As System.Windows.Forms.PictureBox
    Friend WithEvents picPost6 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The three language items are independent fields, so any one-at-a-time checking among them
    ''' has to come from handler code, not from these declarations.
    ''' </summary>
    Friend WithEvents mnuIdiomaEspanol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIdiomaIngles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIdiomaPortugues As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEstabilizarTemperaturas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGraficoLineas As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' An ImageList keeps images by index or key so several controls can share them; removing an
    ''' entry shifts the index of every later image.
    ''' </summary>
    Friend WithEvents imgIconos As System.Windows.Forms.ImageList
    Friend WithEvents cmdEscaneoLumbar As System.Windows.Forms.Button
    Friend WithEvents cmdEscaneoCervical As System.Windows.Forms.Button
    Friend WithEvents cmdEscaneoTotal As System.Windows.Forms.Button
    Friend WithEvents cmdEscaneoFosas As System.Windows.Forms.Button
    Friend WithEvents cmdNeurocalometro As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuProfesional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblClose01 As System.Windows.Forms.Label
    Friend WithEvents lblClose02 As System.Windows.Forms.Label
    Friend WithEvents lblClose03 As System.Windows.Forms.Label
    Friend WithEvents lblClose04 As System.Windows.Forms.Label
    ''' <summary>
    ''' This second set reuses index 6 with an _a suffix; Visual Basic names ignore case, so
    ''' PicPre6_a and picPre6 stay distinct only through that suffix.
    ''' </summary>
    Friend WithEvents lblHoraPost6_a As System.Windows.Forms.Label
    Friend WithEvents lblHoraPre6_a As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents PicPre6_a As System.Windows.Forms.PictureBox
    Friend WithEvents PicPost6_a As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Organos As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Nervioso As System.Windows.Forms.PictureBox
    Friend WithEvents InstalarCrystalReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' At class level Dim makes stringReturn Private; idPaciente, the patient on screen, is Friend
    ''' so a reading's print preview can read it. stringReturn starts as Nothing and idPaciente as 0
    ''' until something assigns them.
    ''' </summary>
    Dim stringReturn As String
    Friend idPaciente As Integer
    ''' <summary>
    ''' These selection fields start at 0 and Nothing, and nothing here checks values set from
    ''' outside the form, so readers must allow for no selection yet.
    ''' </summary>
    Public numLecturaSeleccionada As Integer
    Public ordenLecturaSeleccionada As String
    Public tipoLecturaSeleccionada As String
    Public horaLecturaSeleccionada As String

    ''' <summary>
    ''' Twelve Integers, one pre and one post for each index 1 through 6, all 0 until assigned; code
    ''' that walks the slots must keep each Pre and Post pair on the same digit.
    ''' </summary>
    Public checkLineas_Pre1 As Integer
    Public checkLineas_Post1 As Integer
    Public checkLineas_Pre2 As Integer
    Public checkLineas_Post2 As Integer
    Public checkLineas_Pre3 As Integer
    Public checkLineas_Post3 As Integer
    Public checkLineas_Pre4 As Integer
    Public checkLineas_Post4 As Integer
    Public checkLineas_Pre5 As Integer
    Public checkLineas_Post5 As Integer
    Public checkLineas_Pre6 As Integer
    Public checkLineas_Post6 As Integer

End Class
