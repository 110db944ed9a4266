Partial Class FormSetup
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PicG0 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.PicCGH = New System.Windows.Forms.PictureBox()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.PicCWC = New System.Windows.Forms.PictureBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox31 = New System.Windows.Forms.ComboBox()
        Me.PicCWaL = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.PicCWaM = New System.Windows.Forms.PictureBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.RadioButton39 = New System.Windows.Forms.RadioButton()
        Me.RadioButton38 = New System.Windows.Forms.RadioButton()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.PicCUM = New System.Windows.Forms.PictureBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.PicCGUV = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.PicCGUT = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.PicCGUP = New System.Windows.Forms.PictureBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.ComboBox32 = New System.Windows.Forms.ComboBox()
        Me.PicCGUR = New System.Windows.Forms.PictureBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown()
        Me.PicCRT = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PicCAG1 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.Pic_CAM1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RadioButton29 = New System.Windows.Forms.RadioButton()
        Me.RadioButton31 = New System.Windows.Forms.RadioButton()
        Me.RadioButton30 = New System.Windows.Forms.RadioButton()
        Me.RadioButton28 = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.RadioButton35 = New System.Windows.Forms.RadioButton()
        Me.RadioButton37 = New System.Windows.Forms.RadioButton()
        Me.RadioButton36 = New System.Windows.Forms.RadioButton()
        Me.RadioButton34 = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.PicCAF1 = New System.Windows.Forms.PictureBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.PicCU1A = New System.Windows.Forms.PictureBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.PicCU1B = New System.Windows.Forms.PictureBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.PicCU1D = New System.Windows.Forms.PictureBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.PicCU2B = New System.Windows.Forms.PictureBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.PicCU2R = New System.Windows.Forms.PictureBox()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.ComboBox30 = New System.Windows.Forms.ComboBox()
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.PicCU4I = New System.Windows.Forms.PictureBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.PicCU4B = New System.Windows.Forms.PictureBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.PicCU4M = New System.Windows.Forms.PictureBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.PicCU4R = New System.Windows.Forms.PictureBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.PicCU5A = New System.Windows.Forms.PictureBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.PicCU5B = New System.Windows.Forms.PictureBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.PicCU5I = New System.Windows.Forms.PictureBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.PicCU5M = New System.Windows.Forms.PictureBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.PicCU5W = New System.Windows.Forms.PictureBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.PicCU3A = New System.Windows.Forms.PictureBox()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.PicCU0I = New System.Windows.Forms.PictureBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.RadioButton33 = New System.Windows.Forms.RadioButton()
        Me.RadioButton32 = New System.Windows.Forms.RadioButton()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Check_DirectionTest = New System.Windows.Forms.CheckBox()
        Me.Num_DirectionTest = New System.Windows.Forms.NumericUpDown()
        Me.Check_TemperatureTest = New System.Windows.Forms.CheckBox()
        Me.Num_TemperatureTest = New System.Windows.Forms.NumericUpDown()
        Me.Check_AtmPressureTest = New System.Windows.Forms.CheckBox()
        Me.Num_AtmPressureTest = New System.Windows.Forms.NumericUpDown()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_ms = New System.Windows.Forms.NumericUpDown()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_cms = New System.Windows.Forms.NumericUpDown()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_kmh = New System.Windows.Forms.NumericUpDown()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_knots = New System.Windows.Forms.NumericUpDown()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_mph = New System.Windows.Forms.NumericUpDown()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_hPa = New System.Windows.Forms.NumericUpDown()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_mmHg = New System.Windows.Forms.NumericUpDown()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_inchHg = New System.Windows.Forms.NumericUpDown()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_mmH2O = New System.Windows.Forms.NumericUpDown()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_inchH2O = New System.Windows.Forms.NumericUpDown()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_atm = New System.Windows.Forms.NumericUpDown()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_C = New System.Windows.Forms.NumericUpDown()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.NumericUpDown_res_F = New System.Windows.Forms.NumericUpDown()
        Me.PicRES = New System.Windows.Forms.PictureBox()
        Me.Button_Load_Cfg = New System.Windows.Forms.Button()
        Me.Button_Save_Cfg = New System.Windows.Forms.Button()
        Me.Button_Reload = New System.Windows.Forms.Button()
        Me.Button_Apply = New System.Windows.Forms.Button()
        Me.Button_Exit = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel30.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel31.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel33.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel32.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicG0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCGH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCWC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCWaL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCWaM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCUM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCGUV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCGUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCGUP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCGUR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCRT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCAG1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_CAM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCAF1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU1A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU1B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU1D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU2B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU2R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU4I, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU4B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU4M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU4R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU5A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU5B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU5I, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU5M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU5W, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU3A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCU0I, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_DirectionTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_TemperatureTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_AtmPressureTest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_ms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_cms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_kmh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_knots, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_mph, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_hPa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_mmHg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_inchHg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_mmH2O, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_inchH2O, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_atm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_res_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel23)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel17)
        Me.Panel1.Controls.Add(Me.Panel16)
        Me.Panel1.Controls.Add(Me.Panel14)
        Me.Panel1.Controls.Add(Me.Panel8)
        Me.Panel1.Controls.Add(Me.Panel7)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel12)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(178, 362)
        Me.Panel1.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(152, 38)
        Me.Panel6.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 36)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.Control
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label24)
        Me.Panel12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel12.Location = New System.Drawing.Point(3, 45)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(152, 38)
        Me.Panel12.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(6, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(142, 36)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Label24"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel2.Location = New System.Drawing.Point(3, 87)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(152, 38)
        Me.Panel2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 36)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel7.Location = New System.Drawing.Point(3, 129)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(152, 38)
        Me.Panel7.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(142, 36)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel8.Location = New System.Drawing.Point(3, 171)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(152, 38)
        Me.Panel8.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(142, 36)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Label8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.SystemColors.Control
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel14.Controls.Add(Me.Label37)
        Me.Panel14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel14.Location = New System.Drawing.Point(3, 213)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(152, 38)
        Me.Panel14.TabIndex = 5
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(6, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(142, 36)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Label37"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.SystemColors.Control
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel16.Controls.Add(Me.Label47)
        Me.Panel16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel16.Location = New System.Drawing.Point(3, 255)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(152, 38)
        Me.Panel16.TabIndex = 6
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(6, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(142, 36)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "Label47"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.SystemColors.Control
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel17.Controls.Add(Me.Label49)
        Me.Panel17.Controls.Add(Me.PictureBox9)
        Me.Panel17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel17.Location = New System.Drawing.Point(3, 297)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(152, 38)
        Me.Panel17.TabIndex = 7
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(4, 6)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox9.TabIndex = 0
        Me.PictureBox9.TabStop = False
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(32, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(116, 36)
        Me.Label49.TabIndex = 1
        Me.Label49.Text = "Label49"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label77)
        Me.Panel5.Controls.Add(Me.PictureBox2)
        Me.Panel5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel5.Location = New System.Drawing.Point(3, 339)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(152, 38)
        Me.Panel5.TabIndex = 8
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(4, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(32, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(116, 36)
        Me.Label77.TabIndex = 1
        Me.Label77.Text = "Label77"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.SystemColors.Control
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel23.Controls.Add(Me.Label83)
        Me.Panel23.Controls.Add(Me.PictureBox20)
        Me.Panel23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel23.Location = New System.Drawing.Point(3, 381)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(152, 38)
        Me.Panel23.TabIndex = 9
        '
        'PictureBox20
        '
        Me.PictureBox20.Location = New System.Drawing.Point(4, 6)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox20.TabIndex = 0
        Me.PictureBox20.TabStop = False
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(32, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(116, 36)
        Me.Label83.TabIndex = 1
        Me.Label83.Text = "Label83"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel9
        '
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.PicCUM)
        Me.Panel9.Controls.Add(Me.GroupBox5)
        Me.Panel9.Controls.Add(Me.GroupBox13)
        Me.Panel9.Controls.Add(Me.Panel37)
        Me.Panel9.Controls.Add(Me.PicCGH)
        Me.Panel9.Controls.Add(Me.GroupBox3)
        Me.Panel9.Controls.Add(Me.PicG0)
        Me.Panel9.Controls.Add(Me.TextBox1)
        Me.Panel9.Controls.Add(Me.Label22)
        Me.Panel9.Controls.Add(Me.Label57)
        Me.Panel9.Controls.Add(Me.Label25)
        Me.Panel9.Location = New System.Drawing.Point(186, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(394, 362)
        Me.Panel9.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(386, 22)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Label25"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label57.Location = New System.Drawing.Point(3, 27)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(386, 2)
        Me.Label57.TabIndex = 1
        Me.Label57.Text = ""
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 36)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Label22"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(10, 52)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 3
        '
        'PicG0
        '
        Me.PicG0.BackColor = System.Drawing.Color.Red
        Me.PicG0.Location = New System.Drawing.Point(164, 57)
        Me.PicG0.Name = "PicG0"
        Me.PicG0.Size = New System.Drawing.Size(10, 10)
        Me.PicG0.TabIndex = 4
        Me.PicG0.TabStop = False
        Me.PicG0.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton14)
        Me.GroupBox3.Controls.Add(Me.RadioButton13)
        Me.GroupBox3.Location = New System.Drawing.Point(200, 32)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(176, 68)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(12, 19)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton13.TabIndex = 0
        Me.RadioButton13.Text = "RadioButton13"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.Text = "RadioButton14"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'PicCGH
        '
        Me.PicCGH.BackColor = System.Drawing.Color.Red
        Me.PicCGH.Location = New System.Drawing.Point(380, 38)
        Me.PicCGH.Name = "PicCGH"
        Me.PicCGH.Size = New System.Drawing.Size(10, 10)
        Me.PicCGH.TabIndex = 6
        Me.PicCGH.TabStop = False
        Me.PicCGH.Visible = False
        '
        'Panel37
        '
        Me.Panel37.Controls.Add(Me.PicCWaM)
        Me.Panel37.Controls.Add(Me.GroupBox4)
        Me.Panel37.Controls.Add(Me.PicCWaL)
        Me.Panel37.Controls.Add(Me.ComboBox31)
        Me.Panel37.Controls.Add(Me.Label23)
        Me.Panel37.Controls.Add(Me.PicCWC)
        Me.Panel37.Controls.Add(Me.Label78)
        Me.Panel37.Controls.Add(Me.NumericUpDown5)
        Me.Panel37.Controls.Add(Me.Label2)
        Me.Panel37.Location = New System.Drawing.Point(3, 104)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(386, 92)
        Me.Panel37.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Label2"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.DecimalPlaces = 2
        Me.NumericUpDown5.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NumericUpDown5.Location = New System.Drawing.Point(7, 20)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown5.TabIndex = 1
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(92, 23)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(21, 13)
        Me.Label78.TabIndex = 2
        Me.Label78.Text = "m/s"
        '
        'PicCWC
        '
        Me.PicCWC.BackColor = System.Drawing.Color.Red
        Me.PicCWC.Location = New System.Drawing.Point(150, 25)
        Me.PicCWC.Name = "PicCWC"
        Me.PicCWC.Size = New System.Drawing.Size(10, 10)
        Me.PicCWC.TabIndex = 3
        Me.PicCWC.TabStop = False
        Me.PicCWC.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(7, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Label23"
        '
        'ComboBox31
        '
        Me.ComboBox31.FormattingEnabled = True
        Me.ComboBox31.Location = New System.Drawing.Point(7, 64)
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Size = New System.Drawing.Size(80, 21)
        Me.ComboBox31.TabIndex = 5
        '
        'PicCWaL
        '
        Me.PicCWaL.BackColor = System.Drawing.Color.Red
        Me.PicCWaL.Location = New System.Drawing.Point(92, 69)
        Me.PicCWaL.Name = "PicCWaL"
        Me.PicCWaL.Size = New System.Drawing.Size(10, 10)
        Me.PicCWaL.TabIndex = 6
        Me.PicCWaL.TabStop = False
        Me.PicCWaL.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton15)
        Me.GroupBox4.Controls.Add(Me.RadioButton16)
        Me.GroupBox4.Location = New System.Drawing.Point(197, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(176, 68)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(12, 19)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton16.TabIndex = 0
        Me.RadioButton16.Text = "RadioButton16"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton15.TabIndex = 1
        Me.RadioButton15.Text = "RadioButton15"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'PicCWaM
        '
        Me.PicCWaM.BackColor = System.Drawing.Color.Red
        Me.PicCWaM.Location = New System.Drawing.Point(377, 6)
        Me.PicCWaM.Name = "PicCWaM"
        Me.PicCWaM.Size = New System.Drawing.Size(10, 10)
        Me.PicCWaM.TabIndex = 8
        Me.PicCWaM.TabStop = False
        Me.PicCWaM.Visible = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Panel34)
        Me.GroupBox13.Controls.Add(Me.PictureBox22)
        Me.GroupBox13.Controls.Add(Me.GroupBox12)
        Me.GroupBox13.Location = New System.Drawing.Point(3, 200)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(190, 132)
        Me.GroupBox13.TabIndex = 8
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "GroupBox13"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.RadioButton38)
        Me.GroupBox12.Controls.Add(Me.RadioButton39)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(160, 62)
        Me.GroupBox12.TabIndex = 0
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "GroupBox12"
        '
        'RadioButton39
        '
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.Location = New System.Drawing.Point(10, 16)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton39.TabIndex = 0
        Me.RadioButton39.Text = "RadioButton39"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'RadioButton38
        '
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.Location = New System.Drawing.Point(10, 38)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton38.TabIndex = 1
        Me.RadioButton38.Text = "RadioButton38"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.Red
        Me.PictureBox22.Location = New System.Drawing.Point(172, 40)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox22.TabIndex = 1
        Me.PictureBox22.TabStop = False
        Me.PictureBox22.Visible = False
        '
        'Panel34
        '
        Me.Panel34.Controls.Add(Me.PictureBox25)
        Me.Panel34.Controls.Add(Me.NumericUpDown4)
        Me.Panel34.Controls.Add(Me.Label105)
        Me.Panel34.Controls.Add(Me.PictureBox21)
        Me.Panel34.Controls.Add(Me.NumericUpDown3)
        Me.Panel34.Controls.Add(Me.Label104)
        Me.Panel34.Location = New System.Drawing.Point(3, 80)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(184, 48)
        Me.Panel34.TabIndex = 2
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(3, 4)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(51, 13)
        Me.Label104.TabIndex = 0
        Me.Label104.Text = "Label104"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(3, 20)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(66, 20)
        Me.NumericUpDown3.TabIndex = 1
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PictureBox21
        '
        Me.PictureBox21.BackColor = System.Drawing.Color.Red
        Me.PictureBox21.Location = New System.Drawing.Point(73, 25)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox21.TabIndex = 2
        Me.PictureBox21.TabStop = False
        Me.PictureBox21.Visible = False
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(93, 4)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(51, 13)
        Me.Label105.TabIndex = 3
        Me.Label105.Text = "Label105"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(93, 20)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(66, 20)
        Me.NumericUpDown4.TabIndex = 4
        Me.NumericUpDown4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PictureBox25
        '
        Me.PictureBox25.BackColor = System.Drawing.Color.Red
        Me.PictureBox25.Location = New System.Drawing.Point(163, 25)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox25.TabIndex = 5
        Me.PictureBox25.TabStop = False
        Me.PictureBox25.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButton20)
        Me.GroupBox5.Controls.Add(Me.RadioButton22)
        Me.GroupBox5.Controls.Add(Me.RadioButton21)
        Me.GroupBox5.Controls.Add(Me.RadioButton19)
        Me.GroupBox5.Controls.Add(Me.RadioButton18)
        Me.GroupBox5.Controls.Add(Me.RadioButton17)
        Me.GroupBox5.Location = New System.Drawing.Point(200, 200)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(176, 158)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "GroupBox5"
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(20, 17)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton17.TabIndex = 0
        Me.RadioButton17.Text = "RadioButton17"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(20, 40)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton18.TabIndex = 1
        Me.RadioButton18.Text = "RadioButton18"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(20, 63)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton19.TabIndex = 2
        Me.RadioButton19.Text = "RadioButton19"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(20, 86)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton21.TabIndex = 3
        Me.RadioButton21.Text = "RadioButton21"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(20, 109)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton22.TabIndex = 4
        Me.RadioButton22.Text = "RadioButton22"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(20, 132)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton20.TabIndex = 5
        Me.RadioButton20.Text = "RadioButton20"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'PicCUM
        '
        Me.PicCUM.BackColor = System.Drawing.Color.Red
        Me.PicCUM.Location = New System.Drawing.Point(380, 206)
        Me.PicCUM.Name = "PicCUM"
        Me.PicCUM.Size = New System.Drawing.Size(10, 10)
        Me.PicCUM.TabIndex = 10
        Me.PicCUM.TabStop = False
        Me.PicCUM.Visible = False
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.PicCRT)
        Me.Panel13.Controls.Add(Me.NumericUpDown11)
        Me.Panel13.Controls.Add(Me.Label111)
        Me.Panel13.Controls.Add(Me.PicCGUR)
        Me.Panel13.Controls.Add(Me.ComboBox32)
        Me.Panel13.Controls.Add(Me.Label110)
        Me.Panel13.Controls.Add(Me.PicCGUP)
        Me.Panel13.Controls.Add(Me.ComboBox4)
        Me.Panel13.Controls.Add(Me.Label15)
        Me.Panel13.Controls.Add(Me.PicCGUT)
        Me.Panel13.Controls.Add(Me.ComboBox3)
        Me.Panel13.Controls.Add(Me.Label14)
        Me.Panel13.Controls.Add(Me.PicCGUV)
        Me.Panel13.Controls.Add(Me.ComboBox2)
        Me.Panel13.Controls.Add(Me.Label13)
        Me.Panel13.Controls.Add(Me.Label62)
        Me.Panel13.Controls.Add(Me.Label26)
        Me.Panel13.Location = New System.Drawing.Point(186, 4)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(394, 362)
        Me.Panel13.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, 3)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(386, 22)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Label26"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label62.Location = New System.Drawing.Point(3, 27)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(386, 2)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Label13"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(10, 52)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.TabIndex = 3
        '
        'PicCGUV
        '
        Me.PicCGUV.BackColor = System.Drawing.Color.Red
        Me.PicCGUV.Location = New System.Drawing.Point(164, 57)
        Me.PicCGUV.Name = "PicCGUV"
        Me.PicCGUV.Size = New System.Drawing.Size(10, 10)
        Me.PicCGUV.TabIndex = 4
        Me.PicCGUV.TabStop = False
        Me.PicCGUV.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Label14"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(10, 96)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox3.TabIndex = 6
        '
        'PicCGUT
        '
        Me.PicCGUT.BackColor = System.Drawing.Color.Red
        Me.PicCGUT.Location = New System.Drawing.Point(164, 101)
        Me.PicCGUT.Name = "PicCGUT"
        Me.PicCGUT.Size = New System.Drawing.Size(10, 10)
        Me.PicCGUT.TabIndex = 7
        Me.PicCGUT.TabStop = False
        Me.PicCGUT.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 124)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Label15"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(10, 140)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox4.TabIndex = 9
        '
        'PicCGUP
        '
        Me.PicCGUP.BackColor = System.Drawing.Color.Red
        Me.PicCGUP.Location = New System.Drawing.Point(164, 145)
        Me.PicCGUP.Name = "PicCGUP"
        Me.PicCGUP.Size = New System.Drawing.Size(10, 10)
        Me.PicCGUP.TabIndex = 10
        Me.PicCGUP.TabStop = False
        Me.PicCGUP.Visible = False
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(200, 36)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(51, 13)
        Me.Label110.TabIndex = 11
        Me.Label110.Text = "Label110"
        '
        'ComboBox32
        '
        Me.ComboBox32.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox32.FormattingEnabled = True
        Me.ComboBox32.Location = New System.Drawing.Point(200, 52)
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox32.TabIndex = 12
        '
        'PicCGUR
        '
        Me.PicCGUR.BackColor = System.Drawing.Color.Red
        Me.PicCGUR.Location = New System.Drawing.Point(354, 57)
        Me.PicCGUR.Name = "PicCGUR"
        Me.PicCGUR.Size = New System.Drawing.Size(10, 10)
        Me.PicCGUR.TabIndex = 13
        Me.PicCGUR.TabStop = False
        Me.PicCGUR.Visible = False
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(200, 80)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(51, 13)
        Me.Label111.TabIndex = 14
        Me.Label111.Text = "Label111"
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.DecimalPlaces = 3
        Me.NumericUpDown11.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NumericUpDown11.Location = New System.Drawing.Point(200, 96)
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {1599, 0, 0, 196608})
        Me.NumericUpDown11.Minimum = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown11.TabIndex = 15
        Me.NumericUpDown11.Value = New Decimal(New Integer() {5, 0, 0, 131072})
        '
        'PicCRT
        '
        Me.PicCRT.BackColor = System.Drawing.Color.Red
        Me.PicCRT.Location = New System.Drawing.Point(284, 101)
        Me.PicCRT.Name = "PicCRT"
        Me.PicCRT.Size = New System.Drawing.Size(10, 10)
        Me.PicCRT.TabIndex = 16
        Me.PicCRT.TabStop = False
        Me.PicCRT.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.PicCAF1)
        Me.Panel3.Controls.Add(Me.GroupBox9)
        Me.Panel3.Controls.Add(Me.GroupBox8)
        Me.Panel3.Controls.Add(Me.GroupBox7)
        Me.Panel3.Controls.Add(Me.GroupBox2)
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.Pic_CAM1)
        Me.Panel3.Controls.Add(Me.ComboBox28)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.PicCAG1)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.RadioButton7)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.RadioButton24)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.RadioButton23)
        Me.Panel3.Controls.Add(Me.Label56)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Location = New System.Drawing.Point(186, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(394, 362)
        Me.Panel3.TabIndex = 3
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(3, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(386, 22)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Label27"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label56.Location = New System.Drawing.Point(3, 27)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(386, 2)
        Me.Label56.TabIndex = 1
        Me.Label56.Text = ""
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(10, 40)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton23.TabIndex = 2
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Label4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(30, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Label5"
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(10, 76)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton24.TabIndex = 5
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(30, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Label12"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(30, 84)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Label16"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(10, 112)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton7.TabIndex = 8
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(30, 106)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Label18"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(30, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 13)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Label19"
        '
        'PicCAG1
        '
        Me.PicCAG1.BackColor = System.Drawing.Color.Red
        Me.PicCAG1.Location = New System.Drawing.Point(180, 40)
        Me.PicCAG1.Name = "PicCAG1"
        Me.PicCAG1.Size = New System.Drawing.Size(10, 10)
        Me.PicCAG1.TabIndex = 11
        Me.PicCAG1.TabStop = False
        Me.PicCAG1.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(200, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Label17"
        '
        'ComboBox28
        '
        Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox28.FormattingEnabled = True
        Me.ComboBox28.Location = New System.Drawing.Point(200, 52)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox28.TabIndex = 13
        '
        'Pic_CAM1
        '
        Me.Pic_CAM1.BackColor = System.Drawing.Color.Red
        Me.Pic_CAM1.Location = New System.Drawing.Point(354, 57)
        Me.Pic_CAM1.Name = "Pic_CAM1"
        Me.Pic_CAM1.Size = New System.Drawing.Size(10, 10)
        Me.Pic_CAM1.TabIndex = 14
        Me.Pic_CAM1.TabStop = False
        Me.Pic_CAM1.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton6)
        Me.GroupBox1.Controls.Add(Me.RadioButton5)
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 164)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 166)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(92, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(92, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 65)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(92, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 88)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(92, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "RadioButton4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(12, 111)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(92, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "RadioButton5"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 134)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(92, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "RadioButton6"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton10)
        Me.GroupBox2.Controls.Add(Me.RadioButton12)
        Me.GroupBox2.Controls.Add(Me.RadioButton25)
        Me.GroupBox2.Controls.Add(Me.RadioButton11)
        Me.GroupBox2.Location = New System.Drawing.Point(17, 164)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(250, 120)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 19)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton11.TabIndex = 0
        Me.RadioButton11.Text = "RadioButton11"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton25.TabIndex = 1
        Me.RadioButton25.Text = "RadioButton25"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(12, 65)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton12.TabIndex = 2
        Me.RadioButton12.Text = "RadioButton12"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(12, 88)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton10.TabIndex = 3
        Me.RadioButton10.Text = "RadioButton10"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RadioButton28)
        Me.GroupBox7.Controls.Add(Me.RadioButton30)
        Me.GroupBox7.Controls.Add(Me.RadioButton31)
        Me.GroupBox7.Controls.Add(Me.RadioButton29)
        Me.GroupBox7.Location = New System.Drawing.Point(17, 164)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(250, 120)
        Me.GroupBox7.TabIndex = 17
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "GroupBox7"
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Location = New System.Drawing.Point(12, 19)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton29.TabIndex = 0
        Me.RadioButton29.Text = "RadioButton29"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton31.TabIndex = 1
        Me.RadioButton31.Text = "RadioButton31"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.Location = New System.Drawing.Point(12, 65)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton30.TabIndex = 2
        Me.RadioButton30.Text = "RadioButton30"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Location = New System.Drawing.Point(12, 88)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton28.TabIndex = 3
        Me.RadioButton28.Text = "RadioButton28"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.RadioButton34)
        Me.GroupBox8.Controls.Add(Me.RadioButton36)
        Me.GroupBox8.Controls.Add(Me.RadioButton37)
        Me.GroupBox8.Controls.Add(Me.RadioButton35)
        Me.GroupBox8.Location = New System.Drawing.Point(17, 164)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(250, 120)
        Me.GroupBox8.TabIndex = 18
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "GroupBox8"
        '
        'RadioButton35
        '
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.Location = New System.Drawing.Point(12, 19)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton35.TabIndex = 0
        Me.RadioButton35.Text = "RadioButton35"
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton37.TabIndex = 1
        Me.RadioButton37.Text = "RadioButton37"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.Location = New System.Drawing.Point(12, 65)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton36.TabIndex = 2
        Me.RadioButton36.Text = "RadioButton36"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Location = New System.Drawing.Point(12, 88)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton34.TabIndex = 3
        Me.RadioButton34.Text = "RadioButton34"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.RadioButton8)
        Me.GroupBox9.Controls.Add(Me.RadioButton26)
        Me.GroupBox9.Controls.Add(Me.RadioButton27)
        Me.GroupBox9.Controls.Add(Me.RadioButton9)
        Me.GroupBox9.Location = New System.Drawing.Point(17, 164)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(250, 120)
        Me.GroupBox9.TabIndex = 19
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "GroupBox9"
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(12, 19)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(92, 17)
        Me.RadioButton9.TabIndex = 0
        Me.RadioButton9.Text = "RadioButton9"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton27.TabIndex = 1
        Me.RadioButton27.Text = "RadioButton27"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Location = New System.Drawing.Point(12, 65)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton26.TabIndex = 2
        Me.RadioButton26.Text = "RadioButton26"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(12, 88)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(92, 17)
        Me.RadioButton8.TabIndex = 3
        Me.RadioButton8.Text = "RadioButton8"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'PicCAF1
        '
        Me.PicCAF1.BackColor = System.Drawing.Color.Red
        Me.PicCAF1.Location = New System.Drawing.Point(272, 170)
        Me.PicCAF1.Name = "PicCAF1"
        Me.PicCAF1.Size = New System.Drawing.Size(10, 10)
        Me.PicCAF1.TabIndex = 20
        Me.PicCAF1.TabStop = False
        Me.PicCAF1.Visible = False
        '
        'Panel10
        '
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.ComboBox18)
        Me.Panel10.Controls.Add(Me.ComboBox17)
        Me.Panel10.Controls.Add(Me.ComboBox16)
        Me.Panel10.Controls.Add(Me.ComboBox15)
        Me.Panel10.Controls.Add(Me.ComboBox14)
        Me.Panel10.Controls.Add(Me.ComboBox13)
        Me.Panel10.Controls.Add(Me.ComboBox12)
        Me.Panel10.Controls.Add(Me.ComboBox11)
        Me.Panel10.Controls.Add(Me.ComboBox10)
        Me.Panel10.Controls.Add(Me.ComboBox9)
        Me.Panel10.Controls.Add(Me.ComboBox8)
        Me.Panel10.Controls.Add(Me.PicCU1D)
        Me.Panel10.Controls.Add(Me.Label73)
        Me.Panel10.Controls.Add(Me.GroupBox6)
        Me.Panel10.Controls.Add(Me.Label58)
        Me.Panel10.Controls.Add(Me.Label29)
        Me.Panel10.Location = New System.Drawing.Point(186, 4)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(394, 362)
        Me.Panel10.TabIndex = 4
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(386, 22)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Label29"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label58.Location = New System.Drawing.Point(3, 27)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(386, 2)
        Me.Label58.TabIndex = 1
        Me.Label58.Text = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.PicCU1B)
        Me.GroupBox6.Controls.Add(Me.ComboBox7)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.PicCU1A)
        Me.GroupBox6.Controls.Add(Me.ComboBox6)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 32)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(386, 70)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "GroupBox6"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Label21"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(8, 34)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox6.TabIndex = 1
        '
        'PicCU1A
        '
        Me.PicCU1A.BackColor = System.Drawing.Color.Red
        Me.PicCU1A.Location = New System.Drawing.Point(132, 39)
        Me.PicCU1A.Name = "PicCU1A"
        Me.PicCU1A.Size = New System.Drawing.Size(10, 10)
        Me.PicCU1A.TabIndex = 2
        Me.PicCU1A.TabStop = False
        Me.PicCU1A.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(200, 18)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(45, 13)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "Label31"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(200, 34)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox7.TabIndex = 4
        '
        'PicCU1B
        '
        Me.PicCU1B.BackColor = System.Drawing.Color.Red
        Me.PicCU1B.Location = New System.Drawing.Point(324, 39)
        Me.PicCU1B.Name = "PicCU1B"
        Me.PicCU1B.Size = New System.Drawing.Size(10, 10)
        Me.PicCU1B.TabIndex = 5
        Me.PicCU1B.TabStop = False
        Me.PicCU1B.Visible = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(10, 110)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(45, 13)
        Me.Label73.TabIndex = 3
        Me.Label73.Text = "Label73"
        '
        'PicCU1D
        '
        Me.PicCU1D.BackColor = System.Drawing.Color.Red
        Me.PicCU1D.Location = New System.Drawing.Point(354, 113)
        Me.PicCU1D.Name = "PicCU1D"
        Me.PicCU1D.Size = New System.Drawing.Size(10, 10)
        Me.PicCU1D.TabIndex = 4
        Me.PicCU1D.TabStop = False
        Me.PicCU1D.Visible = False
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Location = New System.Drawing.Point(10, 128)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox8.TabIndex = 5
        '
        'ComboBox9
        '
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(200, 128)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox9.TabIndex = 6
        '
        'ComboBox10
        '
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(10, 154)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox10.TabIndex = 7
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(200, 154)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox11.TabIndex = 8
        '
        'ComboBox12
        '
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(10, 180)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox12.TabIndex = 9
        '
        'ComboBox13
        '
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(200, 180)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox13.TabIndex = 10
        '
        'ComboBox14
        '
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(10, 206)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox14.TabIndex = 11
        '
        'ComboBox15
        '
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(200, 206)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox15.TabIndex = 12
        '
        'ComboBox16
        '
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(10, 232)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox16.TabIndex = 13
        '
        'ComboBox17
        '
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Location = New System.Drawing.Point(200, 232)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox17.TabIndex = 14
        '
        'ComboBox18
        '
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Location = New System.Drawing.Point(10, 258)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox18.TabIndex = 15
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Panel36)
        Me.Panel11.Controls.Add(Me.Panel35)
        Me.Panel11.Controls.Add(Me.Label59)
        Me.Panel11.Controls.Add(Me.Label30)
        Me.Panel11.Location = New System.Drawing.Point(186, 4)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(394, 362)
        Me.Panel11.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(386, 22)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Label30"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label59.Location = New System.Drawing.Point(3, 27)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(386, 2)
        Me.Label59.TabIndex = 1
        Me.Label59.Text = ""
        '
        'Panel35
        '
        Me.Panel35.Controls.Add(Me.PicCU2R)
        Me.Panel35.Controls.Add(Me.NumericUpDown7)
        Me.Panel35.Controls.Add(Me.Label65)
        Me.Panel35.Controls.Add(Me.PicCU2B)
        Me.Panel35.Controls.Add(Me.ComboBox27)
        Me.Panel35.Controls.Add(Me.Label64)
        Me.Panel35.Location = New System.Drawing.Point(3, 38)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(386, 100)
        Me.Panel35.TabIndex = 2
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(7, 4)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(27, 13)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "Baud"
        '
        'ComboBox27
        '
        Me.ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.Location = New System.Drawing.Point(7, 20)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox27.TabIndex = 1
        '
        'PicCU2B
        '
        Me.PicCU2B.BackColor = System.Drawing.Color.Red
        Me.PicCU2B.Location = New System.Drawing.Point(131, 25)
        Me.PicCU2B.Name = "PicCU2B"
        Me.PicCU2B.Size = New System.Drawing.Size(10, 10)
        Me.PicCU2B.TabIndex = 2
        Me.PicCU2B.TabStop = False
        Me.PicCU2B.Visible = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(197, 4)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(45, 13)
        Me.Label65.TabIndex = 3
        Me.Label65.Text = "Label65"
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Location = New System.Drawing.Point(197, 20)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown7.TabIndex = 4
        Me.NumericUpDown7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PicCU2R
        '
        Me.PicCU2R.BackColor = System.Drawing.Color.Red
        Me.PicCU2R.Location = New System.Drawing.Point(281, 25)
        Me.PicCU2R.Name = "PicCU2R"
        Me.PicCU2R.Size = New System.Drawing.Size(10, 10)
        Me.PicCU2R.TabIndex = 5
        Me.PicCU2R.TabStop = False
        Me.PicCU2R.Visible = False
        '
        'Panel36
        '
        Me.Panel36.Controls.Add(Me.PictureBox28)
        Me.Panel36.Controls.Add(Me.ComboBox29)
        Me.Panel36.Controls.Add(Me.Label109)
        Me.Panel36.Controls.Add(Me.PictureBox30)
        Me.Panel36.Controls.Add(Me.ComboBox5)
        Me.Panel36.Controls.Add(Me.Label108)
        Me.Panel36.Controls.Add(Me.PictureBox27)
        Me.Panel36.Controls.Add(Me.NumericUpDown10)
        Me.Panel36.Controls.Add(Me.Label107)
        Me.Panel36.Controls.Add(Me.PictureBox29)
        Me.Panel36.Controls.Add(Me.ComboBox30)
        Me.Panel36.Controls.Add(Me.Label106)
        Me.Panel36.Location = New System.Drawing.Point(3, 38)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(386, 100)
        Me.Panel36.TabIndex = 3
        Me.Panel36.Visible = False
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(7, 4)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(51, 13)
        Me.Label106.TabIndex = 0
        Me.Label106.Text = "Label106"
        '
        'ComboBox30
        '
        Me.ComboBox30.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox30.FormattingEnabled = True
        Me.ComboBox30.Location = New System.Drawing.Point(7, 20)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox30.TabIndex = 1
        '
        'PictureBox29
        '
        Me.PictureBox29.BackColor = System.Drawing.Color.Red
        Me.PictureBox29.Location = New System.Drawing.Point(131, 25)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox29.TabIndex = 2
        Me.PictureBox29.TabStop = False
        Me.PictureBox29.Visible = False
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(197, 4)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(51, 13)
        Me.Label107.TabIndex = 3
        Me.Label107.Text = "Label107"
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.Location = New System.Drawing.Point(197, 20)
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.NumericUpDown10.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown10.TabIndex = 4
        Me.NumericUpDown10.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PictureBox27
        '
        Me.PictureBox27.BackColor = System.Drawing.Color.Red
        Me.PictureBox27.Location = New System.Drawing.Point(281, 25)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox27.TabIndex = 5
        Me.PictureBox27.TabStop = False
        Me.PictureBox27.Visible = False
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(7, 48)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(51, 13)
        Me.Label108.TabIndex = 6
        Me.Label108.Text = "Label108"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(7, 64)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox5.TabIndex = 7
        '
        'PictureBox30
        '
        Me.PictureBox30.BackColor = System.Drawing.Color.Red
        Me.PictureBox30.Location = New System.Drawing.Point(131, 69)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox30.TabIndex = 8
        Me.PictureBox30.TabStop = False
        Me.PictureBox30.Visible = False
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(197, 48)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(51, 13)
        Me.Label109.TabIndex = 9
        Me.Label109.Text = "Label109"
        '
        'ComboBox29
        '
        Me.ComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.Location = New System.Drawing.Point(197, 64)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox29.TabIndex = 10
        '
        'PictureBox28
        '
        Me.PictureBox28.BackColor = System.Drawing.Color.Red
        Me.PictureBox28.Location = New System.Drawing.Point(321, 69)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox28.TabIndex = 11
        Me.PictureBox28.TabStop = False
        Me.PictureBox28.Visible = False
        '
        'Panel15
        '
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel15.Controls.Add(Me.PicCU4R)
        Me.Panel15.Controls.Add(Me.NumericUpDown8)
        Me.Panel15.Controls.Add(Me.Label61)
        Me.Panel15.Controls.Add(Me.PicCU4M)
        Me.Panel15.Controls.Add(Me.ComboBox21)
        Me.Panel15.Controls.Add(Me.Label60)
        Me.Panel15.Controls.Add(Me.PicCU4B)
        Me.Panel15.Controls.Add(Me.ComboBox20)
        Me.Panel15.Controls.Add(Me.Label50)
        Me.Panel15.Controls.Add(Me.PicCU4I)
        Me.Panel15.Controls.Add(Me.ComboBox19)
        Me.Panel15.Controls.Add(Me.Label54)
        Me.Panel15.Controls.Add(Me.Panel30)
        Me.Panel15.Location = New System.Drawing.Point(186, 4)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(394, 362)
        Me.Panel15.TabIndex = 6
        '
        'Panel30
        '
        Me.Panel30.Controls.Add(Me.Label67)
        Me.Panel30.Controls.Add(Me.PictureBox18)
        Me.Panel30.Location = New System.Drawing.Point(0, 0)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(392, 30)
        Me.Panel30.TabIndex = 0
        '
        'PictureBox18
        '
        Me.PictureBox18.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox18.TabIndex = 0
        Me.PictureBox18.TabStop = False
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(30, 4)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(356, 22)
        Me.Label67.TabIndex = 1
        Me.Label67.Text = "Label67"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(10, 40)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(45, 13)
        Me.Label54.TabIndex = 1
        Me.Label54.Text = "Label54"
        '
        'ComboBox19
        '
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Location = New System.Drawing.Point(10, 56)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox19.TabIndex = 2
        '
        'PicCU4I
        '
        Me.PicCU4I.BackColor = System.Drawing.Color.Red
        Me.PicCU4I.Location = New System.Drawing.Point(164, 61)
        Me.PicCU4I.Name = "PicCU4I"
        Me.PicCU4I.Size = New System.Drawing.Size(10, 10)
        Me.PicCU4I.TabIndex = 3
        Me.PicCU4I.TabStop = False
        Me.PicCU4I.Visible = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(200, 40)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(45, 13)
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "Label50"
        '
        'ComboBox20
        '
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Location = New System.Drawing.Point(200, 56)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox20.TabIndex = 5
        '
        'PicCU4B
        '
        Me.PicCU4B.BackColor = System.Drawing.Color.Red
        Me.PicCU4B.Location = New System.Drawing.Point(354, 61)
        Me.PicCU4B.Name = "PicCU4B"
        Me.PicCU4B.Size = New System.Drawing.Size(10, 10)
        Me.PicCU4B.TabIndex = 6
        Me.PicCU4B.TabStop = False
        Me.PicCU4B.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(10, 86)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(45, 13)
        Me.Label60.TabIndex = 7
        Me.Label60.Text = "Label60"
        '
        'ComboBox21
        '
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.FormattingEnabled = True
        Me.ComboBox21.Location = New System.Drawing.Point(10, 102)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox21.TabIndex = 8
        '
        'PicCU4M
        '
        Me.PicCU4M.BackColor = System.Drawing.Color.Red
        Me.PicCU4M.Location = New System.Drawing.Point(164, 107)
        Me.PicCU4M.Name = "PicCU4M"
        Me.PicCU4M.Size = New System.Drawing.Size(10, 10)
        Me.PicCU4M.TabIndex = 9
        Me.PicCU4M.TabStop = False
        Me.PicCU4M.Visible = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(200, 86)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(45, 13)
        Me.Label61.TabIndex = 10
        Me.Label61.Text = "Label61"
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Location = New System.Drawing.Point(200, 102)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown8.TabIndex = 11
        Me.NumericUpDown8.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PicCU4R
        '
        Me.PicCU4R.BackColor = System.Drawing.Color.Red
        Me.PicCU4R.Location = New System.Drawing.Point(284, 107)
        Me.PicCU4R.Name = "PicCU4R"
        Me.PicCU4R.Size = New System.Drawing.Size(10, 10)
        Me.PicCU4R.TabIndex = 12
        Me.PicCU4R.TabStop = False
        Me.PicCU4R.Visible = False
        '
        'Panel19
        '
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel19.Controls.Add(Me.PicCU5W)
        Me.Panel19.Controls.Add(Me.ComboBox25)
        Me.Panel19.Controls.Add(Me.Label71)
        Me.Panel19.Controls.Add(Me.PicCU5M)
        Me.Panel19.Controls.Add(Me.ComboBox24)
        Me.Panel19.Controls.Add(Me.Label70)
        Me.Panel19.Controls.Add(Me.PicCU5I)
        Me.Panel19.Controls.Add(Me.ComboBox23)
        Me.Panel19.Controls.Add(Me.Label69)
        Me.Panel19.Controls.Add(Me.PicCU5B)
        Me.Panel19.Controls.Add(Me.ComboBox22)
        Me.Panel19.Controls.Add(Me.Label66)
        Me.Panel19.Controls.Add(Me.PicCU5A)
        Me.Panel19.Controls.Add(Me.NumericUpDown9)
        Me.Panel19.Controls.Add(Me.Label63)
        Me.Panel19.Controls.Add(Me.Panel31)
        Me.Panel19.Location = New System.Drawing.Point(186, 4)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(394, 362)
        Me.Panel19.TabIndex = 7
        '
        'Panel31
        '
        Me.Panel31.Controls.Add(Me.Label68)
        Me.Panel31.Controls.Add(Me.PictureBox19)
        Me.Panel31.Location = New System.Drawing.Point(0, 0)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(392, 30)
        Me.Panel31.TabIndex = 0
        '
        'PictureBox19
        '
        Me.PictureBox19.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox19.TabIndex = 0
        Me.PictureBox19.TabStop = False
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(30, 4)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(356, 22)
        Me.Label68.TabIndex = 1
        Me.Label68.Text = "Label68"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(10, 40)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(45, 13)
        Me.Label63.TabIndex = 1
        Me.Label63.Text = "Label63"
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Location = New System.Drawing.Point(10, 56)
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.NumericUpDown9.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDown9.TabIndex = 2
        Me.NumericUpDown9.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PicCU5A
        '
        Me.PicCU5A.BackColor = System.Drawing.Color.Red
        Me.PicCU5A.Location = New System.Drawing.Point(94, 61)
        Me.PicCU5A.Name = "PicCU5A"
        Me.PicCU5A.Size = New System.Drawing.Size(10, 10)
        Me.PicCU5A.TabIndex = 3
        Me.PicCU5A.TabStop = False
        Me.PicCU5A.Visible = False
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(200, 40)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(45, 13)
        Me.Label66.TabIndex = 4
        Me.Label66.Text = "Label66"
        '
        'ComboBox22
        '
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Location = New System.Drawing.Point(200, 56)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox22.TabIndex = 5
        '
        'PicCU5B
        '
        Me.PicCU5B.BackColor = System.Drawing.Color.Red
        Me.PicCU5B.Location = New System.Drawing.Point(354, 61)
        Me.PicCU5B.Name = "PicCU5B"
        Me.PicCU5B.Size = New System.Drawing.Size(10, 10)
        Me.PicCU5B.TabIndex = 6
        Me.PicCU5B.TabStop = False
        Me.PicCU5B.Visible = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(10, 86)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(45, 13)
        Me.Label69.TabIndex = 7
        Me.Label69.Text = "Label69"
        '
        'ComboBox23
        '
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Location = New System.Drawing.Point(10, 102)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox23.TabIndex = 8
        '
        'PicCU5I
        '
        Me.PicCU5I.BackColor = System.Drawing.Color.Red
        Me.PicCU5I.Location = New System.Drawing.Point(164, 107)
        Me.PicCU5I.Name = "PicCU5I"
        Me.PicCU5I.Size = New System.Drawing.Size(10, 10)
        Me.PicCU5I.TabIndex = 9
        Me.PicCU5I.TabStop = False
        Me.PicCU5I.Visible = False
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(200, 86)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(45, 13)
        Me.Label70.TabIndex = 10
        Me.Label70.Text = "Label70"
        '
        'ComboBox24
        '
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.Location = New System.Drawing.Point(200, 102)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox24.TabIndex = 11
        '
        'PicCU5M
        '
        Me.PicCU5M.BackColor = System.Drawing.Color.Red
        Me.PicCU5M.Location = New System.Drawing.Point(354, 107)
        Me.PicCU5M.Name = "PicCU5M"
        Me.PicCU5M.Size = New System.Drawing.Size(10, 10)
        Me.PicCU5M.TabIndex = 12
        Me.PicCU5M.TabStop = False
        Me.PicCU5M.Visible = False
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(10, 132)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(45, 13)
        Me.Label71.TabIndex = 13
        Me.Label71.Text = "Label71"
        '
        'ComboBox25
        '
        Me.ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox25.FormattingEnabled = True
        Me.ComboBox25.Location = New System.Drawing.Point(10, 148)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox25.TabIndex = 14
        '
        'PicCU5W
        '
        Me.PicCU5W.BackColor = System.Drawing.Color.Red
        Me.PicCU5W.Location = New System.Drawing.Point(164, 153)
        Me.PicCU5W.Name = "PicCU5W"
        Me.PicCU5W.Size = New System.Drawing.Size(10, 10)
        Me.PicCU5W.TabIndex = 15
        Me.PicCU5W.TabStop = False
        Me.PicCU5W.Visible = False
        '
        'Panel20
        '
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel20.Controls.Add(Me.PicCU3A)
        Me.Panel20.Controls.Add(Me.ComboBox26)
        Me.Panel20.Controls.Add(Me.Label72)
        Me.Panel20.Controls.Add(Me.Panel18)
        Me.Panel20.Location = New System.Drawing.Point(186, 4)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(394, 362)
        Me.Panel20.TabIndex = 8
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.Label51)
        Me.Panel18.Controls.Add(Me.PictureBox10)
        Me.Panel18.Location = New System.Drawing.Point(0, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(392, 30)
        Me.Panel18.TabIndex = 0
        '
        'PictureBox10
        '
        Me.PictureBox10.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox10.TabIndex = 0
        Me.PictureBox10.TabStop = False
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(30, 4)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(356, 22)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "Label51"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(10, 40)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(45, 13)
        Me.Label72.TabIndex = 1
        Me.Label72.Text = "Label72"
        '
        'ComboBox26
        '
        Me.ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.Location = New System.Drawing.Point(10, 56)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox26.TabIndex = 2
        '
        'PicCU3A
        '
        Me.PicCU3A.BackColor = System.Drawing.Color.Red
        Me.PicCU3A.Location = New System.Drawing.Point(164, 61)
        Me.PicCU3A.Name = "PicCU3A"
        Me.PicCU3A.Size = New System.Drawing.Size(10, 10)
        Me.PicCU3A.TabIndex = 3
        Me.PicCU3A.TabStop = False
        Me.PicCU3A.Visible = False
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel21.Controls.Add(Me.Panel33)
        Me.Panel21.Controls.Add(Me.PictureBox12)
        Me.Panel21.Controls.Add(Me.GroupBox10)
        Me.Panel21.Controls.Add(Me.PicCU0I)
        Me.Panel21.Controls.Add(Me.ComboBox1)
        Me.Panel21.Controls.Add(Me.Label79)
        Me.Panel21.Controls.Add(Me.Label85)
        Me.Panel21.Controls.Add(Me.Label81)
        Me.Panel21.Location = New System.Drawing.Point(186, 4)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(394, 362)
        Me.Panel21.TabIndex = 9
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(3, 3)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(386, 22)
        Me.Label81.TabIndex = 0
        Me.Label81.Text = "Label81"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label85
        '
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label85.Location = New System.Drawing.Point(3, 27)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(386, 2)
        Me.Label85.TabIndex = 1
        Me.Label85.Text = ""
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(10, 36)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(45, 13)
        Me.Label79.TabIndex = 2
        Me.Label79.Text = "Label79"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(10, 52)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.TabIndex = 3
        '
        'PicCU0I
        '
        Me.PicCU0I.BackColor = System.Drawing.Color.Red
        Me.PicCU0I.Location = New System.Drawing.Point(164, 57)
        Me.PicCU0I.Name = "PicCU0I"
        Me.PicCU0I.Size = New System.Drawing.Size(10, 10)
        Me.PicCU0I.TabIndex = 4
        Me.PicCU0I.TabStop = False
        Me.PicCU0I.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.RadioButton32)
        Me.GroupBox10.Controls.Add(Me.RadioButton33)
        Me.GroupBox10.Location = New System.Drawing.Point(200, 32)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(176, 68)
        Me.GroupBox10.TabIndex = 5
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "GroupBox10"
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Location = New System.Drawing.Point(12, 19)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton33.TabIndex = 0
        Me.RadioButton33.Text = "RadioButton33"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton32.TabIndex = 1
        Me.RadioButton32.Text = "RadioButton32"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Red
        Me.PictureBox12.Location = New System.Drawing.Point(380, 38)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox12.TabIndex = 6
        Me.PictureBox12.TabStop = False
        Me.PictureBox12.Visible = False
        '
        'Panel33
        '
        Me.Panel33.Controls.Add(Me.Button5)
        Me.Panel33.Controls.Add(Me.Button4)
        Me.Panel33.Controls.Add(Me.Num_AtmPressureTest)
        Me.Panel33.Controls.Add(Me.Check_AtmPressureTest)
        Me.Panel33.Controls.Add(Me.Num_TemperatureTest)
        Me.Panel33.Controls.Add(Me.Check_TemperatureTest)
        Me.Panel33.Controls.Add(Me.Num_DirectionTest)
        Me.Panel33.Controls.Add(Me.Check_DirectionTest)
        Me.Panel33.Location = New System.Drawing.Point(3, 110)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(386, 120)
        Me.Panel33.TabIndex = 7
        '
        'Check_DirectionTest
        '
        Me.Check_DirectionTest.AutoSize = True
        Me.Check_DirectionTest.Location = New System.Drawing.Point(7, 7)
        Me.Check_DirectionTest.Name = "Check_DirectionTest"
        Me.Check_DirectionTest.Size = New System.Drawing.Size(120, 17)
        Me.Check_DirectionTest.TabIndex = 0
        Me.Check_DirectionTest.Text = "Direction test"
        Me.Check_DirectionTest.UseVisualStyleBackColor = True
        '
        'Num_DirectionTest
        '
        Me.Num_DirectionTest.Location = New System.Drawing.Point(160, 6)
        Me.Num_DirectionTest.Maximum = New Decimal(New Integer() {359, 0, 0, 0})
        Me.Num_DirectionTest.Name = "Num_DirectionTest"
        Me.Num_DirectionTest.Size = New System.Drawing.Size(80, 20)
        Me.Num_DirectionTest.TabIndex = 1
        '
        'Check_TemperatureTest
        '
        Me.Check_TemperatureTest.AutoSize = True
        Me.Check_TemperatureTest.Location = New System.Drawing.Point(7, 33)
        Me.Check_TemperatureTest.Name = "Check_TemperatureTest"
        Me.Check_TemperatureTest.Size = New System.Drawing.Size(120, 17)
        Me.Check_TemperatureTest.TabIndex = 2
        Me.Check_TemperatureTest.Text = "Temperature test"
        Me.Check_TemperatureTest.UseVisualStyleBackColor = True
        '
        'Num_TemperatureTest
        '
        Me.Num_TemperatureTest.DecimalPlaces = 1
        Me.Num_TemperatureTest.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Num_TemperatureTest.Location = New System.Drawing.Point(160, 32)
        Me.Num_TemperatureTest.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.Num_TemperatureTest.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.Num_TemperatureTest.Name = "Num_TemperatureTest"
        Me.Num_TemperatureTest.Size = New System.Drawing.Size(80, 20)
        Me.Num_TemperatureTest.TabIndex = 3
        '
        'Check_AtmPressureTest
        '
        Me.Check_AtmPressureTest.AutoSize = True
        Me.Check_AtmPressureTest.Location = New System.Drawing.Point(7, 59)
        Me.Check_AtmPressureTest.Name = "Check_AtmPressureTest"
        Me.Check_AtmPressureTest.Size = New System.Drawing.Size(120, 17)
        Me.Check_AtmPressureTest.TabIndex = 4
        Me.Check_AtmPressureTest.Text = "Pressure test"
        Me.Check_AtmPressureTest.UseVisualStyleBackColor = True
        '
        'Num_AtmPressureTest
        '
        Me.Num_AtmPressureTest.DecimalPlaces = 1
        Me.Num_AtmPressureTest.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Num_AtmPressureTest.Location = New System.Drawing.Point(160, 58)
        Me.Num_AtmPressureTest.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Num_AtmPressureTest.Name = "Num_AtmPressureTest"
        Me.Num_AtmPressureTest.Size = New System.Drawing.Size(80, 20)
        Me.Num_AtmPressureTest.TabIndex = 5
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(7, 86)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 26)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "Reset statistics..."
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(133, 86)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120, 26)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "Reset buffers"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Panel27
        '
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel27.Controls.Add(Me.PicRES)
        Me.Panel27.Controls.Add(Me.GroupBox11)
        Me.Panel27.Controls.Add(Me.PictureBox23)
        Me.Panel27.Controls.Add(Me.Label84)
        Me.Panel27.Controls.Add(Me.NumericUpDown1)
        Me.Panel27.Controls.Add(Me.Label87)
        Me.Panel27.Controls.Add(Me.PictureBox24)
        Me.Panel27.Controls.Add(Me.Label88)
        Me.Panel27.Controls.Add(Me.NumericUpDown2)
        Me.Panel27.Controls.Add(Me.Label89)
        Me.Panel27.Controls.Add(Me.Label90)
        Me.Panel27.Controls.Add(Me.Panel32)
        Me.Panel27.Location = New System.Drawing.Point(186, 4)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(394, 362)
        Me.Panel27.TabIndex = 10
        '
        'Panel32
        '
        Me.Panel32.Controls.Add(Me.Label86)
        Me.Panel32.Controls.Add(Me.PictureBox26)
        Me.Panel32.Location = New System.Drawing.Point(0, 0)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(392, 30)
        Me.Panel32.TabIndex = 0
        '
        'PictureBox26
        '
        Me.PictureBox26.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox26.TabIndex = 0
        Me.PictureBox26.TabStop = False
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(30, 4)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(356, 22)
        Me.Label86.TabIndex = 1
        Me.Label86.Text = "Label86"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(10, 36)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(45, 13)
        Me.Label90.TabIndex = 1
        Me.Label90.Text = "Label90"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(10, 58)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(45, 13)
        Me.Label89.TabIndex = 2
        Me.Label89.Text = "Label89"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 2
        Me.NumericUpDown2.Location = New System.Drawing.Point(200, 56)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(100, 20)
        Me.NumericUpDown2.TabIndex = 3
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(304, 59)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(45, 13)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "Label88"
        '
        'PictureBox24
        '
        Me.PictureBox24.BackColor = System.Drawing.Color.Red
        Me.PictureBox24.Location = New System.Drawing.Point(370, 61)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox24.TabIndex = 5
        Me.PictureBox24.TabStop = False
        Me.PictureBox24.Visible = False
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(10, 84)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(45, 13)
        Me.Label87.TabIndex = 6
        Me.Label87.Text = "Label87"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 2
        Me.NumericUpDown1.Location = New System.Drawing.Point(200, 82)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(100, 20)
        Me.NumericUpDown1.TabIndex = 7
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(304, 85)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(45, 13)
        Me.Label84.TabIndex = 8
        Me.Label84.Text = "Label84"
        '
        'PictureBox23
        '
        Me.PictureBox23.BackColor = System.Drawing.Color.Red
        Me.PictureBox23.Location = New System.Drawing.Point(370, 87)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox23.TabIndex = 9
        Me.PictureBox23.TabStop = False
        Me.PictureBox23.Visible = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox11.Location = New System.Drawing.Point(3, 112)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(370, 204)
        Me.GroupBox11.TabIndex = 10
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "GroupBox11"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_F, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label103, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_C, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label102, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_atm, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label101, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_inchH2O, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label100, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_mmH2O, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label99, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_inchHg, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label98, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_mmHg, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label97, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_hPa, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label96, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_mph, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label95, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_knots, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label94, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_kmh, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label93, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_cms, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label92, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.NumericUpDown_res_ms, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label91, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(358, 178)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label91
        '
        Me.Label91.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(3, 6)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(21, 13)
        Me.Label91.TabIndex = 0
        Me.Label91.Text = "m/s"
        '
        'NumericUpDown_res_ms
        '
        Me.NumericUpDown_res_ms.Location = New System.Drawing.Point(101, 3)
        Me.NumericUpDown_res_ms.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_ms.Name = "NumericUpDown_res_ms"
        Me.NumericUpDown_res_ms.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_ms.TabIndex = 1
        '
        'Label92
        '
        Me.Label92.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(3, 31)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(27, 13)
        Me.Label92.TabIndex = 2
        Me.Label92.Text = "cm/s"
        '
        'NumericUpDown_res_cms
        '
        Me.NumericUpDown_res_cms.Location = New System.Drawing.Point(101, 28)
        Me.NumericUpDown_res_cms.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_cms.Name = "NumericUpDown_res_cms"
        Me.NumericUpDown_res_cms.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_cms.TabIndex = 3
        '
        'Label93
        '
        Me.Label93.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(3, 56)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(27, 13)
        Me.Label93.TabIndex = 4
        Me.Label93.Text = "km/h"
        '
        'NumericUpDown_res_kmh
        '
        Me.NumericUpDown_res_kmh.Location = New System.Drawing.Point(101, 53)
        Me.NumericUpDown_res_kmh.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_kmh.Name = "NumericUpDown_res_kmh"
        Me.NumericUpDown_res_kmh.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_kmh.TabIndex = 5
        '
        'Label94
        '
        Me.Label94.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(3, 81)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(33, 13)
        Me.Label94.TabIndex = 6
        Me.Label94.Text = "knots"
        '
        'NumericUpDown_res_knots
        '
        Me.NumericUpDown_res_knots.Location = New System.Drawing.Point(101, 78)
        Me.NumericUpDown_res_knots.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_knots.Name = "NumericUpDown_res_knots"
        Me.NumericUpDown_res_knots.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_knots.TabIndex = 7
        '
        'Label95
        '
        Me.Label95.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(3, 106)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(21, 13)
        Me.Label95.TabIndex = 8
        Me.Label95.Text = "mph"
        '
        'NumericUpDown_res_mph
        '
        Me.NumericUpDown_res_mph.Location = New System.Drawing.Point(101, 103)
        Me.NumericUpDown_res_mph.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_mph.Name = "NumericUpDown_res_mph"
        Me.NumericUpDown_res_mph.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_mph.TabIndex = 9
        '
        'Label96
        '
        Me.Label96.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(182, 6)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(21, 13)
        Me.Label96.TabIndex = 10
        Me.Label96.Text = "hPa"
        '
        'NumericUpDown_res_hPa
        '
        Me.NumericUpDown_res_hPa.Location = New System.Drawing.Point(280, 3)
        Me.NumericUpDown_res_hPa.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_hPa.Name = "NumericUpDown_res_hPa"
        Me.NumericUpDown_res_hPa.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_hPa.TabIndex = 11
        '
        'Label97
        '
        Me.Label97.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(182, 31)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(27, 13)
        Me.Label97.TabIndex = 12
        Me.Label97.Text = "mmHg"
        '
        'NumericUpDown_res_mmHg
        '
        Me.NumericUpDown_res_mmHg.Location = New System.Drawing.Point(280, 28)
        Me.NumericUpDown_res_mmHg.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_mmHg.Name = "NumericUpDown_res_mmHg"
        Me.NumericUpDown_res_mmHg.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_mmHg.TabIndex = 13
        '
        'Label98
        '
        Me.Label98.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(182, 56)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(39, 13)
        Me.Label98.TabIndex = 14
        Me.Label98.Text = "inchHg"
        '
        'NumericUpDown_res_inchHg
        '
        Me.NumericUpDown_res_inchHg.Location = New System.Drawing.Point(280, 53)
        Me.NumericUpDown_res_inchHg.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_inchHg.Name = "NumericUpDown_res_inchHg"
        Me.NumericUpDown_res_inchHg.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_inchHg.TabIndex = 15
        '
        'Label99
        '
        Me.Label99.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(182, 81)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(33, 13)
        Me.Label99.TabIndex = 16
        Me.Label99.Text = "mmH2O"
        '
        'NumericUpDown_res_mmH2O
        '
        Me.NumericUpDown_res_mmH2O.Location = New System.Drawing.Point(280, 78)
        Me.NumericUpDown_res_mmH2O.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_mmH2O.Name = "NumericUpDown_res_mmH2O"
        Me.NumericUpDown_res_mmH2O.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_mmH2O.TabIndex = 17
        '
        'Label100
        '
        Me.Label100.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(182, 106)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(45, 13)
        Me.Label100.TabIndex = 18
        Me.Label100.Text = "inchH2O"
        '
        'NumericUpDown_res_inchH2O
        '
        Me.NumericUpDown_res_inchH2O.Location = New System.Drawing.Point(280, 103)
        Me.NumericUpDown_res_inchH2O.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_inchH2O.Name = "NumericUpDown_res_inchH2O"
        Me.NumericUpDown_res_inchH2O.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_inchH2O.TabIndex = 19
        '
        'Label101
        '
        Me.Label101.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(182, 131)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(21, 13)
        Me.Label101.TabIndex = 20
        Me.Label101.Text = "atm"
        '
        'NumericUpDown_res_atm
        '
        Me.NumericUpDown_res_atm.Location = New System.Drawing.Point(280, 128)
        Me.NumericUpDown_res_atm.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_atm.Name = "NumericUpDown_res_atm"
        Me.NumericUpDown_res_atm.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_atm.TabIndex = 21
        '
        'Label102
        '
        Me.Label102.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(3, 131)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(15, 13)
        Me.Label102.TabIndex = 22
        Me.Label102.Text = "°C"
        '
        'NumericUpDown_res_C
        '
        Me.NumericUpDown_res_C.Location = New System.Drawing.Point(101, 128)
        Me.NumericUpDown_res_C.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_C.Name = "NumericUpDown_res_C"
        Me.NumericUpDown_res_C.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_C.TabIndex = 23
        '
        'Label103
        '
        Me.Label103.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(3, 156)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(15, 13)
        Me.Label103.TabIndex = 24
        Me.Label103.Text = "°F"
        '
        'NumericUpDown_res_F
        '
        Me.NumericUpDown_res_F.Location = New System.Drawing.Point(101, 153)
        Me.NumericUpDown_res_F.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.NumericUpDown_res_F.Name = "NumericUpDown_res_F"
        Me.NumericUpDown_res_F.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_res_F.TabIndex = 25
        '
        'PicRES
        '
        Me.PicRES.BackColor = System.Drawing.Color.Red
        Me.PicRES.Location = New System.Drawing.Point(378, 118)
        Me.PicRES.Name = "PicRES"
        Me.PicRES.Size = New System.Drawing.Size(10, 10)
        Me.PicRES.TabIndex = 11
        Me.PicRES.TabStop = False
        Me.PicRES.Visible = False
        '
        'Button_Load_Cfg
        '
        Me.Button_Load_Cfg.Location = New System.Drawing.Point(4, 372)
        Me.Button_Load_Cfg.Name = "Button_Load_Cfg"
        Me.Button_Load_Cfg.Size = New System.Drawing.Size(96, 32)
        Me.Button_Load_Cfg.TabIndex = 11
        Me.Button_Load_Cfg.Text = "Button_Load_Cfg"
        Me.Button_Load_Cfg.UseVisualStyleBackColor = True
        '
        'Button_Save_Cfg
        '
        Me.Button_Save_Cfg.Location = New System.Drawing.Point(104, 372)
        Me.Button_Save_Cfg.Name = "Button_Save_Cfg"
        Me.Button_Save_Cfg.Size = New System.Drawing.Size(96, 32)
        Me.Button_Save_Cfg.TabIndex = 12
        Me.Button_Save_Cfg.Text = "Button_Save_Cfg"
        Me.Button_Save_Cfg.UseVisualStyleBackColor = True
        '
        'Button_Reload
        '
        Me.Button_Reload.Location = New System.Drawing.Point(318, 372)
        Me.Button_Reload.Name = "Button_Reload"
        Me.Button_Reload.Size = New System.Drawing.Size(84, 32)
        Me.Button_Reload.TabIndex = 13
        Me.Button_Reload.Text = "Button_Reload"
        Me.Button_Reload.UseVisualStyleBackColor = True
        '
        'Button_Apply
        '
        Me.Button_Apply.Location = New System.Drawing.Point(406, 372)
        Me.Button_Apply.Name = "Button_Apply"
        Me.Button_Apply.Size = New System.Drawing.Size(84, 32)
        Me.Button_Apply.TabIndex = 14
        Me.Button_Apply.Text = "Button_Apply"
        Me.Button_Apply.UseVisualStyleBackColor = True
        '
        'Button_Exit
        '
        Me.Button_Exit.Location = New System.Drawing.Point(494, 372)
        Me.Button_Exit.Name = "Button_Exit"
        Me.Button_Exit.Size = New System.Drawing.Size(84, 32)
        Me.Button_Exit.TabIndex = 15
        Me.Button_Exit.Text = "Button_Exit"
        Me.Button_Exit.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FormSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(584, 411)
        Me.Controls.Add(Me.Button_Exit)
        Me.Controls.Add(Me.Button_Apply)
        Me.Controls.Add(Me.Button_Reload)
        Me.Controls.Add(Me.Button_Save_Cfg)
        Me.Controls.Add(Me.Button_Load_Cfg)
        Me.Controls.Add(Me.Panel27)
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.Panel20)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FormSetup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel30.ResumeLayout(False)
        Me.Panel30.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel31.ResumeLayout(False)
        Me.Panel31.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.Panel33.ResumeLayout(False)
        Me.Panel33.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel32.ResumeLayout(False)
        Me.Panel32.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicG0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCGH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCWC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCWaL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCWaM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCUM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCGUV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCGUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCGUP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCGUR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCRT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCAG1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_CAM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCAF1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU1A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU1B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU1D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU2B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU2R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU4I, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU4B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU4M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU4R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU5A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU5B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU5I, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU5M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU5W, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU3A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicCU0I, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_DirectionTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_TemperatureTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_AtmPressureTest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_ms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_cms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_kmh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_knots, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_mph, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_hPa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_mmHg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_inchHg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_mmH2O, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_inchH2O, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_atm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_res_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRES, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label64 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents NumericUpDown7 As NumericUpDown
    Friend WithEvents Panel30 As Panel
    Friend WithEvents Label67 As Label
    Friend WithEvents PictureBox18 As PictureBox
    Friend WithEvents Panel31 As Panel
    Friend WithEvents Label68 As Label
    Friend WithEvents PictureBox19 As PictureBox
    Friend WithEvents Panel18 As Panel
    Friend WithEvents Label51 As Label
    Friend WithEvents PictureBox10 As PictureBox
    Friend WithEvents ComboBox21 As ComboBox
    Friend WithEvents Label60 As Label
    Friend WithEvents ComboBox19 As ComboBox
    Friend WithEvents Label50 As Label
    Friend WithEvents ComboBox20 As ComboBox
    Friend WithEvents Label54 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents NumericUpDown8 As NumericUpDown
    Friend WithEvents Label63 As Label
    Friend WithEvents NumericUpDown9 As NumericUpDown
    Friend WithEvents ComboBox22 As ComboBox
    Friend WithEvents Label66 As Label
    Friend WithEvents ComboBox23 As ComboBox
    Friend WithEvents Label69 As Label
    Friend WithEvents ComboBox24 As ComboBox
    Friend WithEvents Label70 As Label
    Friend WithEvents ComboBox25 As ComboBox
    Friend WithEvents Label71 As Label
    Friend WithEvents ComboBox26 As ComboBox
    Friend WithEvents Label72 As Label
    Public WithEvents Button_Reload As Button
    Public WithEvents Button_Load_Cfg As Button
    Public WithEvents Button_Save_Cfg As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Public WithEvents PicCUM As PictureBox
    Public WithEvents PicCU1D As PictureBox
    Public WithEvents PicCU2R As PictureBox
    Public WithEvents PicCU1B As PictureBox
    Public WithEvents PicCU1A As PictureBox
    Public WithEvents PicCU4R As PictureBox
    Public WithEvents PicCU4M As PictureBox
    Public WithEvents PicCU4I As PictureBox
    Public WithEvents PicCU4B As PictureBox
    Public WithEvents PicCU5W As PictureBox
    Public WithEvents PicCU5M As PictureBox
    Public WithEvents PicCU5I As PictureBox
    Public WithEvents PicCU5B As PictureBox
    Public WithEvents PicCU5A As PictureBox
    Public WithEvents PicCU3A As PictureBox
    Public WithEvents PicG0 As PictureBox
    Public WithEvents PicCWaM As PictureBox
    Public WithEvents PicCWaL As PictureBox
    Public WithEvents PicCWC As PictureBox
    Public WithEvents PicCGH As PictureBox
    Public WithEvents PicCAF1 As PictureBox
    Public WithEvents Pic_CAM1 As PictureBox
    Public WithEvents PicCAG1 As PictureBox
    Public WithEvents PicCGUP As PictureBox
    Public WithEvents PicCGUT As PictureBox
    Public WithEvents PicCGUV As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Public WithEvents PicCU2B As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Panel13 As Panel
    Friend WithEvents Panel14 As Panel
    Friend WithEvents Panel15 As Panel
    Friend WithEvents Panel16 As Panel
    Friend WithEvents Panel17 As Panel
    Friend WithEvents Panel19 As Panel
    Friend WithEvents Panel20 As Panel
    Friend WithEvents Panel21 As Panel
    Friend WithEvents Panel23 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents Label81 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents RadioButton14 As RadioButton
    Public WithEvents Button_Exit As Button
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox9 As PictureBox
End Class
