' Handles the setup form's closing and clears its indicator pictures. Closing reads the shared
' fg_modifyvalue flag: with pending changes the user can cancel, send the configuration, or
' discard, and both cancel and send keep the form open. Only when nothing is pending, or the user
' answers No, does closing clear fg_setup and dispose the timer and the form. Reset_Indicators
' touches only the Visible property of each picture.
Imports System.Math
Imports Dundas.Gauges.WinControl
Imports ZedGraph
Imports ICSharpCode.SharpZipLib.Zip
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports System.Threading

Partial Public Class FormSetup
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The controls are declared WithEvents so that Handles clauses elsewhere in the class can bind
    ''' to their events.
    ''' </summary>
    Public WithEvents Button_Apply As System.Windows.Forms.Button
    ''' <summary>
    ''' This timer is disposed in FormClosing, so its ticks stop once the form closes.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents PicCU0I As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Public WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Public WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents ComboBox30 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Public WithEvents PictureBox28 As System.Windows.Forms.PictureBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Public WithEvents PictureBox29 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox30 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBox31 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Public WithEvents PicCRT As System.Windows.Forms.PictureBox
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Public WithEvents PicCGUR As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBox32 As System.Windows.Forms.ComboBox
    Friend WithEvents Label110 As System.Windows.Forms.Label

    ''' <summary>
    ''' The response is checked only for Cancel and Yes, so a No answer falls through to the same
    ''' teardown used when nothing was modified.
    ''' </summary>
    Private Sub FormSetup_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If fg_modifyvalue = True Then
            ' Button3 of a YesNoCancel box is Cancel, so pressing Enter or Escape keeps the form
            ' open and does not send or discard anything.
            Dim response As DialogResult = MessageBox.Show(StringaTesto(1559), "HD52.3D-S", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button3)
            If response = DialogResult.Cancel Then 'Prima chiedo se vuoi uscire
                e.Cancel = True           'Se dice no non esce da setta
                Exit Sub
            ElseIf response = DialogResult.Yes Then
                ' Apply is disabled before InviaConfigurazione runs. Because e.Cancel is then set,
                ' the form stays open, and leaving needs another close that goes through this
                ' check again.
                Me.Button_Apply.Enabled = False
                InviaConfigurazione()
                e.Cancel = True                             'setta la finestra non venga chiusa!!!
                Exit Sub
            End If
        End If
        ' Setup is marked inactive before the timer and form are disposed. This point is reached
        ' only with no pending changes or after a No answer.
        fg_setup = False
        Timer1.Dispose()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Hides every indicator picture. A new indicator picture must be added here to be cleared
    ''' with the rest.
    ''' </summary>
    Public Sub Reset_Indicators()
        ' Each assignment changes only Visible, so images and positions set elsewhere stay in
        ' place and a later show needs no reload.
        PictureBox21.Visible = False
        PictureBox25.Visible = False
        PictureBox22.Visible = False
        PictureBox24.Visible = False
        PictureBox23.Visible = False
        PicG0.Visible = False
        PicCGH.Visible = False
        PictureBox12.Visible = False
        PicCWC.Visible = False
        PicCWaL.Visible = False
        PicCWaM.Visible = False
        PicCGUV.Visible = False
        PicCGUT.Visible = False
        PicCGUP.Visible = False
        PicCGUR.Visible = False
        PicCRT.Visible = False
        PicRES.Visible = False
        PicCAG1.Visible = False
        Pic_CAM1.Visible = False
        PicCAF1.Visible = False
        PicCUM.Visible = False
        PicCU0I.Visible = False
        PicCU1A.Visible = False
        PicCU1B.Visible = False
        PicCU2B.Visible = False
        PicCU2R.Visible = False
        PicCU1D.Visible = False
        PicCU4B.Visible = False
        PicCU4I.Visible = False
        PicCU4M.Visible = False
        PicCU4R.Visible = False
        PicCU5A.Visible = False
        PicCU5B.Visible = False
        PicCU5I.Visible = False
        PicCU5M.Visible = False
        PicCU5W.Visible = False
        PicCU3A.Visible = False
        PictureBox30.Visible = False
        PictureBox29.Visible = False
        PictureBox28.Visible = False
        ' The last picture in the list is hidden like the rest, and nothing is shown again here,
        ' so after this call every listed indicator is hidden.
        PictureBox27.Visible = False
    End Sub
    Private Sub SetPic(ByVal cmd As String, ByVal value As Boolean)
    End Sub
End Class
