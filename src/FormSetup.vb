Partial Public Class FormSetup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim fg_load As Boolean = True
    Dim fg_let As Boolean = False

    Dim umW_tmp As String = ""
    Dim umT_tmp As String = ""
    Dim umP_tmp As String = ""
    Dim umRain_tmp As String = ""
    Dim strConf As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, never from the finalizer, and stay
        ' Nothing when the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
