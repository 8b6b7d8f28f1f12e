' Holds three sets of public Double arrays: a plain set and sets suffixed _I and _D, each with one
' array per name from S1 through Atlas. The file also holds the form's constructor and its
' disposal. Every array is a public field, so any code holding the form can read or fill it, and
' each array starts out all zero.
Partial Public Class frmPacientes
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public S1(11) As Double
    ''' <summary>
    ''' With a VB upper bound of 11, each array has 12 slots, indices 0 through 11.
    ''' </summary>
    Public L5(11) As Double
    Public L4(11) As Double
    Public L3(11) As Double
    Public L2(11) As Double
    Public L1(11) As Double
    Public T12(11) As Double
    Public T11(11) As Double
    Public T10(11) As Double
    Public T9(11) As Double
    Public T8(11) As Double
    Public T7(11) As Double
    Public T6(11) As Double
    Public T5(11) As Double
    Public T4(11) As Double
    Public T3(11) As Double
    Public T2(11) As Double
    Public T1(11) As Double
    Public C7(11) As Double
    Public C6(11) As Double
    Public C5(11) As Double
    Public C4(11) As Double
    Public C3(11) As Double
    Public C2(11) As Double
    Public C1(11) As Double
    Public Atlas(11) As Double

    ''' <summary>
    ''' This set repeats the plain set name for name with the same bound, so an index valid in one
    ''' set is valid in all three.
    ''' </summary>
    Public S1_I(11) As Double
    Public L5_I(11) As Double
    Public L4_I(11) As Double
    Public L3_I(11) As Double
    Public L2_I(11) As Double
    Public L1_I(11) As Double
    Public T12_I(11) As Double
    Public T11_I(11) As Double
    Public T10_I(11) As Double
    Public T9_I(11) As Double
    Public T8_I(11) As Double
    Public T7_I(11) As Double
    Public T6_I(11) As Double
    Public T5_I(11) As Double
    Public T4_I(11) As Double
    Public T3_I(11) As Double
    Public T2_I(11) As Double
    Public T1_I(11) As Double
    Public C7_I(11) As Double
    Public C6_I(11) As Double
    Public C5_I(11) As Double
    Public C4_I(11) As Double
    Public C3_I(11) As Double
    Public C2_I(11) As Double
    Public C1_I(11) As Double
    Public Atlas_I(11) As Double

    Public S1_D(11) As Double
    Public L5_D(11) As Double
    Public L4_D(11) As Double
    Public L3_D(11) As Double
    Public L2_D(11) As Double
    Public L1_D(11) As Double
    Public T12_D(11) As Double
    Public T11_D(11) As Double
    Public T10_D(11) As Double
    Public T9_D(11) As Double
    Public T8_D(11) As Double
    Public T7_D(11) As Double
    Public T6_D(11) As Double
    Public T5_D(11) As Double
    Public T4_D(11) As Double
    Public T3_D(11) As Double
    Public T2_D(11) As Double
    Public T1_D(11) As Double
    Public C7_D(11) As Double
    Public C6_D(11) As Double
    Public C5_D(11) As Double
    Public C4_D(11) As Double
    Public C3_D(11) As Double
    Public C2_D(11) As Double
    Public C1_D(11) As Double
    Public Atlas_D(11) As Double

    ''' <summary>
    ''' The arrays are allocated after the implicit base constructor and before this body, so they
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when no container was created, and disposing is False on
            ' the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
