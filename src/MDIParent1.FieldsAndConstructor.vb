Imports System.Threading
Imports HD52_3D_S.GestioneFilesExel
Imports System.Security.Cryptography
Imports System.Data.OleDb

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim strRX As String = ""
    Dim strHash As String = String.Empty

    ''' <summary>
    ''' New Label(-1) {} is an empty array, not Nothing, so Length and loops work before any label
    ''' is added.
    ''' </summary>
    Dim laba() As Label = New Label(-1) {}
    Dim labb() As Label = New Label(-1) {}
    Dim labc() As Label = New Label(-1) {}

    ''' <summary>
    ''' Shared, so one gate serves every instance; it starts signaled, so waiting threads pass until
    ''' Reset is called.
    ''' </summary>
    Private Shared Event1 As New ManualResetEvent(True) 'definizione variabile di blocco/sblocco thread

    Dim existIni As Boolean = False
    Dim fg_avviomonitor As Boolean = False 'variabile ausiliaria per gestire se event MSComm1_OnComm si e' scatenato per ricezione dati

    Dim fg_elab_tasti_setup As Boolean = True
    Dim fg_elab_tasti_download As Boolean = True 'variabili che tengono conto dello stato di esecuzione delle tre cartelle (setup, download, upload)
    Dim fg_elab_tasti_upload As Boolean = True

    Dim fg_req_end_upload As Boolean = False
    Dim fg_req_setup As Boolean = False

    Dim counter_connect As Integer = 3

    Dim fg_error As Boolean = False

    Dim startProcess As Boolean = True
    ''' <summary>
    ''' Same value as Date.MinValue.
    ''' </summary>
    Dim testTime As New Date(1, 1, 1, 0, 0, 0)

    Dim fg_right_mouse_button As Boolean = False

    Private m_ChildFormNumber As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only on an explicit Dispose; finalizer calls skip managed components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
