<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSetupMonitor
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSetupMonitor))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.buttonExit = New System.Windows.Forms.Button()
        Me.buttonApply = New System.Windows.Forms.Button()
        Me.buttonMonitor = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.label25 = New System.Windows.Forms.Label()
        Me.UpDown_HH = New System.Windows.Forms.NumericUpDown()
        Me.label24 = New System.Windows.Forms.Label()
        Me.UpDown_MIN = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown_HH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDown_MIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(213, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Label2"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(228, 109)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(179, 21)
        Me.ComboBox2.TabIndex = 3
        Me.ComboBox2.Tag = "2"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(228, 229)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(179, 20)
        Me.NumericUpDown2.TabIndex = 11
        Me.NumericUpDown2.Tag = "5"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(228, 190)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(179, 20)
        Me.NumericUpDown1.TabIndex = 10
        Me.NumericUpDown1.Tag = "4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(213, 213)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Label5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(213, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Label4"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(228, 149)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(179, 21)
        Me.ComboBox3.TabIndex = 6
        Me.ComboBox3.Tag = "3"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(213, 133)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Label3"
        '
        'buttonExit
        '
        Me.buttonExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.buttonExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.buttonExit.Image = My.Resources.Resources.exit5
        Me.buttonExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonExit.Location = New System.Drawing.Point(327, 272)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(80, 32)
        Me.buttonExit.TabIndex = 105
        Me.buttonExit.Tag = "8"
        Me.buttonExit.Text = "Cancel"
        Me.buttonExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'buttonApply
        '
        Me.buttonApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.buttonApply.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.buttonApply.Image = My.Resources.Resources.book_blue_next1
        Me.buttonApply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonApply.Location = New System.Drawing.Point(241, 272)
        Me.buttonApply.Name = "buttonApply"
        Me.buttonApply.Size = New System.Drawing.Size(80, 32)
        Me.buttonApply.TabIndex = 104
        Me.buttonApply.Tag = "7"
        Me.buttonApply.Text = "Apply"
        Me.buttonApply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buttonApply.UseVisualStyleBackColor = True
        '
        'buttonMonitor
        '
        Me.buttonMonitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.buttonMonitor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.buttonMonitor.Image = My.Resources.Resources.chart3
        Me.buttonMonitor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.buttonMonitor.Location = New System.Drawing.Point(155, 272)
        Me.buttonMonitor.Name = "buttonMonitor"
        Me.buttonMonitor.Size = New System.Drawing.Size(80, 32)
        Me.buttonMonitor.TabIndex = 106
        Me.buttonMonitor.Tag = "6"
        Me.buttonMonitor.Text = "Monitor"
        Me.buttonMonitor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.buttonMonitor.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "Label1"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(27, 109)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(123, 21)
        Me.ComboBox1.TabIndex = 107
        Me.ComboBox1.Tag = "2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 110
        Me.Label6.Text = "Label6"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(27, 149)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(123, 21)
        Me.ComboBox4.TabIndex = 109
        Me.ComboBox4.Tag = "2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 112
        Me.Label7.Text = "Label7"
        '
        'label25
        '
        Me.label25.AutoSize = True
        Me.label25.Location = New System.Drawing.Point(75, 194)
        Me.label25.Name = "label25"
        Me.label25.Size = New System.Drawing.Size(15, 13)
        Me.label25.TabIndex = 114
        Me.label25.Text = "H"
        '
        'UpDown_HH
        '
        Me.UpDown_HH.Location = New System.Drawing.Point(27, 190)
        Me.UpDown_HH.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.UpDown_HH.Name = "UpDown_HH"
        Me.UpDown_HH.Size = New System.Drawing.Size(46, 20)
        Me.UpDown_HH.TabIndex = 115
        Me.UpDown_HH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.Location = New System.Drawing.Point(152, 194)
        Me.label24.Name = "label24"
        Me.label24.Size = New System.Drawing.Size(16, 13)
        Me.label24.TabIndex = 113
        Me.label24.Text = "M"
        '
        'UpDown_MIN
        '
        Me.UpDown_MIN.Location = New System.Drawing.Point(104, 190)
        Me.UpDown_MIN.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.UpDown_MIN.Name = "UpDown_MIN"
        Me.UpDown_MIN.Size = New System.Drawing.Size(46, 20)
        Me.UpDown_MIN.TabIndex = 116
        Me.UpDown_MIN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(419, 54)
        Me.Label8.TabIndex = 117
        Me.Label8.Text = "Label8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.UseCompatibleTextRendering = True
        '
        'FormSetupMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.BackgroundImage
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(419, 316)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.label25)
        Me.Controls.Add(Me.UpDown_HH)
        Me.Controls.Add(Me.label24)
        Me.Controls.Add(Me.UpDown_MIN)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.NumericUpDown2)
        Me.Controls.Add(Me.buttonMonitor)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.buttonExit)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.buttonApply)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(427, 350)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(427, 350)
        Me.Name = "FormSetupMonitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormSetupMonitor"
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown_HH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDown_MIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Public WithEvents buttonExit As System.Windows.Forms.Button
    Public WithEvents buttonApply As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Public WithEvents buttonMonitor As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents label25 As System.Windows.Forms.Label
    Private WithEvents UpDown_HH As System.Windows.Forms.NumericUpDown
    Private WithEvents label24 As System.Windows.Forms.Label
    Private WithEvents UpDown_MIN As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
