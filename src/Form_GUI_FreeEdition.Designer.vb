<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_GUI_FreeEdition
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.H_Time_PicBox = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.H_Day_PicBox = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.H_Month_PicBox = New System.Windows.Forms.PictureBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.H_Year_PicBox = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.E_Year_PicBox = New System.Windows.Forms.PictureBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.E_Month_PicBox = New System.Windows.Forms.PictureBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.E_Day_PicBox = New System.Windows.Forms.PictureBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.E_Time_PicBox = New System.Windows.Forms.PictureBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Hid_Time_PicBox3 = New System.Windows.Forms.PictureBox
        Me.Hid_Time_PicBox2 = New System.Windows.Forms.PictureBox
        Me.Hid_Time_PicBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Hid_Day_PicBox3 = New System.Windows.Forms.PictureBox
        Me.Hid_Day_PicBox2 = New System.Windows.Forms.PictureBox
        Me.Hid_Day_PicBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Hid_Month_PicBox3 = New System.Windows.Forms.PictureBox
        Me.Hid_Month_PicBox2 = New System.Windows.Forms.PictureBox
        Me.Hid_Month_PicBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Hid_Year_PicBox3 = New System.Windows.Forms.PictureBox
        Me.Hid_Year_PicBox2 = New System.Windows.Forms.PictureBox
        Me.Hid_Year_PicBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.TenYr_Age_Values_1 = New System.Windows.Forms.TextBox
        Me.TenYr_Age_Values_2 = New System.Windows.Forms.TextBox
        Me.TenYr_Age_Values_3 = New System.Windows.Forms.TextBox
        Me.TenYr_Age_Values_4 = New System.Windows.Forms.TextBox
        Me.TenYr_Age_Values_5 = New System.Windows.Forms.TextBox
        Me.TenYr_Age_Values_6 = New System.Windows.Forms.TextBox
        Me.TenYr_Age_Values_7 = New System.Windows.Forms.TextBox
        Me.TenYr_Age_Values_8 = New System.Windows.Forms.TextBox
        Me.TenYr_Age_Values_9 = New System.Windows.Forms.TextBox
        Me.TenYr_E_PicBox1 = New System.Windows.Forms.PictureBox
        Me.TenYr_H_PicBox1 = New System.Windows.Forms.PictureBox
        Me.TenYr_E_PicBox3 = New System.Windows.Forms.PictureBox
        Me.TenYr_E_PicBox2 = New System.Windows.Forms.PictureBox
        Me.TenYr_H_PicBox3 = New System.Windows.Forms.PictureBox
        Me.TenYr_H_PicBox2 = New System.Windows.Forms.PictureBox
        Me.TenYr_E_PicBox5 = New System.Windows.Forms.PictureBox
        Me.TenYr_E_PicBox4 = New System.Windows.Forms.PictureBox
        Me.TenYr_H_PicBox5 = New System.Windows.Forms.PictureBox
        Me.TenYr_H_PicBox4 = New System.Windows.Forms.PictureBox
        Me.TenYr_E_PicBox7 = New System.Windows.Forms.PictureBox
        Me.TenYr_E_PicBox6 = New System.Windows.Forms.PictureBox
        Me.TenYr_H_PicBox7 = New System.Windows.Forms.PictureBox
        Me.TenYr_H_PicBox6 = New System.Windows.Forms.PictureBox
        Me.TenYr_E_PicBox9 = New System.Windows.Forms.PictureBox
        Me.TenYr_E_PicBox8 = New System.Windows.Forms.PictureBox
        Me.TenYr_H_PicBox9 = New System.Windows.Forms.PictureBox
        Me.TenYr_H_PicBox8 = New System.Windows.Forms.PictureBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Label_DOB = New System.Windows.Forms.Label
        Me.Label_PersonName = New System.Windows.Forms.Label
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Button_DatePicker = New System.Windows.Forms.Button
        Me.RadioButton_Female = New System.Windows.Forms.RadioButton
        Me.RadioButton_Male = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button_PlotChart = New System.Windows.Forms.Button
        Me.TextBox_TOB = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox_DOB = New System.Windows.Forms.TextBox
        Me.TextBox_Name = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox_BuildInfo = New System.Windows.Forms.TextBox
        CType(Me.H_Time_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.H_Day_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.H_Month_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.H_Year_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.E_Year_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.E_Month_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.E_Day_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.E_Time_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.Hid_Time_PicBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hid_Time_PicBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hid_Time_PicBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.Hid_Day_PicBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hid_Day_PicBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hid_Day_PicBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.Hid_Month_PicBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hid_Month_PicBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hid_Month_PicBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        CType(Me.Hid_Year_PicBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hid_Year_PicBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hid_Year_PicBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        CType(Me.TenYr_E_PicBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_H_PicBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_E_PicBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_E_PicBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_H_PicBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_H_PicBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_E_PicBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_E_PicBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_H_PicBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_H_PicBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_E_PicBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_E_PicBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_H_PicBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_H_PicBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_E_PicBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_E_PicBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_H_PicBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenYr_H_PicBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.SuspendLayout()
        '
        'H_Time_PicBox
        '
        Me.H_Time_PicBox.Location = New System.Drawing.Point(3, 9)
        Me.H_Time_PicBox.Name = "H_Time_PicBox"
        Me.H_Time_PicBox.Size = New System.Drawing.Size(70, 75)
        Me.H_Time_PicBox.TabIndex = 0
        Me.H_Time_PicBox.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.H_Time_PicBox)
        Me.GroupBox1.Location = New System.Drawing.Point(213, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(80, 89)
        Me.GroupBox1.TabIndex = 55
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.H_Day_PicBox)
        Me.GroupBox2.Location = New System.Drawing.Point(291, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(80, 89)
        Me.GroupBox2.TabIndex = 68
        Me.GroupBox2.TabStop = False
        '
        'H_Day_PicBox
        '
        Me.H_Day_PicBox.Location = New System.Drawing.Point(5, 9)
        Me.H_Day_PicBox.Name = "H_Day_PicBox"
        Me.H_Day_PicBox.Size = New System.Drawing.Size(70, 75)
        Me.H_Day_PicBox.TabIndex = 66
        Me.H_Day_PicBox.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.H_Month_PicBox)
        Me.GroupBox3.Location = New System.Drawing.Point(369, 50)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(80, 89)
        Me.GroupBox3.TabIndex = 69
        Me.GroupBox3.TabStop = False
        '
        'H_Month_PicBox
        '
        Me.H_Month_PicBox.Location = New System.Drawing.Point(5, 9)
        Me.H_Month_PicBox.Name = "H_Month_PicBox"
        Me.H_Month_PicBox.Size = New System.Drawing.Size(70, 75)
        Me.H_Month_PicBox.TabIndex = 67
        Me.H_Month_PicBox.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.H_Year_PicBox)
        Me.GroupBox4.Location = New System.Drawing.Point(447, 50)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(80, 89)
        Me.GroupBox4.TabIndex = 70
        Me.GroupBox4.TabStop = False
        '
        'H_Year_PicBox
        '
        Me.H_Year_PicBox.Location = New System.Drawing.Point(4, 9)
        Me.H_Year_PicBox.Name = "H_Year_PicBox"
        Me.H_Year_PicBox.Size = New System.Drawing.Size(70, 75)
        Me.H_Year_PicBox.TabIndex = 68
        Me.H_Year_PicBox.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.E_Year_PicBox)
        Me.GroupBox5.Location = New System.Drawing.Point(446, 140)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(80, 89)
        Me.GroupBox5.TabIndex = 78
        Me.GroupBox5.TabStop = False
        '
        'E_Year_PicBox
        '
        Me.E_Year_PicBox.Location = New System.Drawing.Point(5, 9)
        Me.E_Year_PicBox.Name = "E_Year_PicBox"
        Me.E_Year_PicBox.Size = New System.Drawing.Size(70, 75)
        Me.E_Year_PicBox.TabIndex = 75
        Me.E_Year_PicBox.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.E_Month_PicBox)
        Me.GroupBox6.Location = New System.Drawing.Point(368, 140)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(80, 89)
        Me.GroupBox6.TabIndex = 77
        Me.GroupBox6.TabStop = False
        '
        'E_Month_PicBox
        '
        Me.E_Month_PicBox.Location = New System.Drawing.Point(5, 9)
        Me.E_Month_PicBox.Name = "E_Month_PicBox"
        Me.E_Month_PicBox.Size = New System.Drawing.Size(70, 75)
        Me.E_Month_PicBox.TabIndex = 74
        Me.E_Month_PicBox.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.E_Day_PicBox)
        Me.GroupBox7.Location = New System.Drawing.Point(290, 140)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(80, 89)
        Me.GroupBox7.TabIndex = 76
        Me.GroupBox7.TabStop = False
        '
        'E_Day_PicBox
        '
        Me.E_Day_PicBox.Location = New System.Drawing.Point(5, 9)
        Me.E_Day_PicBox.Name = "E_Day_PicBox"
        Me.E_Day_PicBox.Size = New System.Drawing.Size(70, 75)
        Me.E_Day_PicBox.TabIndex = 73
        Me.E_Day_PicBox.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.E_Time_PicBox)
        Me.GroupBox8.Location = New System.Drawing.Point(212, 140)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(80, 89)
        Me.GroupBox8.TabIndex = 75
        Me.GroupBox8.TabStop = False
        '
        'E_Time_PicBox
        '
        Me.E_Time_PicBox.Location = New System.Drawing.Point(4, 9)
        Me.E_Time_PicBox.Name = "E_Time_PicBox"
        Me.E_Time_PicBox.Size = New System.Drawing.Size(70, 75)
        Me.E_Time_PicBox.TabIndex = 72
        Me.E_Time_PicBox.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox9.Controls.Add(Me.Hid_Time_PicBox3)
        Me.GroupBox9.Controls.Add(Me.Hid_Time_PicBox2)
        Me.GroupBox9.Controls.Add(Me.Hid_Time_PicBox1)
        Me.GroupBox9.Location = New System.Drawing.Point(212, 230)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(80, 49)
        Me.GroupBox9.TabIndex = 79
        Me.GroupBox9.TabStop = False
        '
        'Hid_Time_PicBox3
        '
        Me.Hid_Time_PicBox3.Location = New System.Drawing.Point(54, 18)
        Me.Hid_Time_PicBox3.Name = "Hid_Time_PicBox3"
        Me.Hid_Time_PicBox3.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Time_PicBox3.TabIndex = 15
        Me.Hid_Time_PicBox3.TabStop = False
        '
        'Hid_Time_PicBox2
        '
        Me.Hid_Time_PicBox2.Location = New System.Drawing.Point(4, 18)
        Me.Hid_Time_PicBox2.Name = "Hid_Time_PicBox2"
        Me.Hid_Time_PicBox2.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Time_PicBox2.TabIndex = 14
        Me.Hid_Time_PicBox2.TabStop = False
        '
        'Hid_Time_PicBox1
        '
        Me.Hid_Time_PicBox1.Location = New System.Drawing.Point(29, 8)
        Me.Hid_Time_PicBox1.Name = "Hid_Time_PicBox1"
        Me.Hid_Time_PicBox1.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Time_PicBox1.TabIndex = 13
        Me.Hid_Time_PicBox1.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox10.Controls.Add(Me.Hid_Day_PicBox3)
        Me.GroupBox10.Controls.Add(Me.Hid_Day_PicBox2)
        Me.GroupBox10.Controls.Add(Me.Hid_Day_PicBox1)
        Me.GroupBox10.Location = New System.Drawing.Point(290, 230)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(80, 49)
        Me.GroupBox10.TabIndex = 80
        Me.GroupBox10.TabStop = False
        '
        'Hid_Day_PicBox3
        '
        Me.Hid_Day_PicBox3.Location = New System.Drawing.Point(55, 18)
        Me.Hid_Day_PicBox3.Name = "Hid_Day_PicBox3"
        Me.Hid_Day_PicBox3.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Day_PicBox3.TabIndex = 18
        Me.Hid_Day_PicBox3.TabStop = False
        '
        'Hid_Day_PicBox2
        '
        Me.Hid_Day_PicBox2.Location = New System.Drawing.Point(6, 18)
        Me.Hid_Day_PicBox2.Name = "Hid_Day_PicBox2"
        Me.Hid_Day_PicBox2.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Day_PicBox2.TabIndex = 17
        Me.Hid_Day_PicBox2.TabStop = False
        '
        'Hid_Day_PicBox1
        '
        Me.Hid_Day_PicBox1.Location = New System.Drawing.Point(30, 8)
        Me.Hid_Day_PicBox1.Name = "Hid_Day_PicBox1"
        Me.Hid_Day_PicBox1.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Day_PicBox1.TabIndex = 16
        Me.Hid_Day_PicBox1.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox11.Controls.Add(Me.Hid_Month_PicBox3)
        Me.GroupBox11.Controls.Add(Me.Hid_Month_PicBox2)
        Me.GroupBox11.Controls.Add(Me.Hid_Month_PicBox1)
        Me.GroupBox11.Location = New System.Drawing.Point(368, 230)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(80, 49)
        Me.GroupBox11.TabIndex = 81
        Me.GroupBox11.TabStop = False
        '
        'Hid_Month_PicBox3
        '
        Me.Hid_Month_PicBox3.Location = New System.Drawing.Point(54, 18)
        Me.Hid_Month_PicBox3.Name = "Hid_Month_PicBox3"
        Me.Hid_Month_PicBox3.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Month_PicBox3.TabIndex = 21
        Me.Hid_Month_PicBox3.TabStop = False
        '
        'Hid_Month_PicBox2
        '
        Me.Hid_Month_PicBox2.Location = New System.Drawing.Point(5, 18)
        Me.Hid_Month_PicBox2.Name = "Hid_Month_PicBox2"
        Me.Hid_Month_PicBox2.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Month_PicBox2.TabIndex = 20
        Me.Hid_Month_PicBox2.TabStop = False
        '
        'Hid_Month_PicBox1
        '
        Me.Hid_Month_PicBox1.Location = New System.Drawing.Point(29, 8)
        Me.Hid_Month_PicBox1.Name = "Hid_Month_PicBox1"
        Me.Hid_Month_PicBox1.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Month_PicBox1.TabIndex = 19
        Me.Hid_Month_PicBox1.TabStop = False
        '
        'GroupBox12
        '
        Me.GroupBox12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox12.Controls.Add(Me.Hid_Year_PicBox3)
        Me.GroupBox12.Controls.Add(Me.Hid_Year_PicBox2)
        Me.GroupBox12.Controls.Add(Me.Hid_Year_PicBox1)
        Me.GroupBox12.Location = New System.Drawing.Point(446, 230)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(80, 49)
        Me.GroupBox12.TabIndex = 82
        Me.GroupBox12.TabStop = False
        '
        'Hid_Year_PicBox3
        '
        Me.Hid_Year_PicBox3.Location = New System.Drawing.Point(55, 18)
        Me.Hid_Year_PicBox3.Name = "Hid_Year_PicBox3"
        Me.Hid_Year_PicBox3.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Year_PicBox3.TabIndex = 24
        Me.Hid_Year_PicBox3.TabStop = False
        '
        'Hid_Year_PicBox2
        '
        Me.Hid_Year_PicBox2.Location = New System.Drawing.Point(5, 18)
        Me.Hid_Year_PicBox2.Name = "Hid_Year_PicBox2"
        Me.Hid_Year_PicBox2.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Year_PicBox2.TabIndex = 23
        Me.Hid_Year_PicBox2.TabStop = False
        '
        'Hid_Year_PicBox1
        '
        Me.Hid_Year_PicBox1.Location = New System.Drawing.Point(30, 8)
        Me.Hid_Year_PicBox1.Name = "Hid_Year_PicBox1"
        Me.Hid_Year_PicBox1.Size = New System.Drawing.Size(20, 22)
        Me.Hid_Year_PicBox1.TabIndex = 22
        Me.Hid_Year_PicBox1.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox13.Controls.Add(Me.TenYr_Age_Values_1)
        Me.GroupBox13.Controls.Add(Me.TenYr_Age_Values_2)
        Me.GroupBox13.Controls.Add(Me.TenYr_Age_Values_3)
        Me.GroupBox13.Controls.Add(Me.TenYr_Age_Values_4)
        Me.GroupBox13.Controls.Add(Me.TenYr_Age_Values_5)
        Me.GroupBox13.Controls.Add(Me.TenYr_Age_Values_6)
        Me.GroupBox13.Controls.Add(Me.TenYr_Age_Values_7)
        Me.GroupBox13.Controls.Add(Me.TenYr_Age_Values_8)
        Me.GroupBox13.Controls.Add(Me.TenYr_Age_Values_9)
        Me.GroupBox13.Controls.Add(Me.TenYr_E_PicBox1)
        Me.GroupBox13.Controls.Add(Me.TenYr_H_PicBox1)
        Me.GroupBox13.Controls.Add(Me.TenYr_E_PicBox3)
        Me.GroupBox13.Controls.Add(Me.TenYr_E_PicBox2)
        Me.GroupBox13.Controls.Add(Me.TenYr_H_PicBox3)
        Me.GroupBox13.Controls.Add(Me.TenYr_H_PicBox2)
        Me.GroupBox13.Controls.Add(Me.TenYr_E_PicBox5)
        Me.GroupBox13.Controls.Add(Me.TenYr_E_PicBox4)
        Me.GroupBox13.Controls.Add(Me.TenYr_H_PicBox5)
        Me.GroupBox13.Controls.Add(Me.TenYr_H_PicBox4)
        Me.GroupBox13.Controls.Add(Me.TenYr_E_PicBox7)
        Me.GroupBox13.Controls.Add(Me.TenYr_E_PicBox6)
        Me.GroupBox13.Controls.Add(Me.TenYr_H_PicBox7)
        Me.GroupBox13.Controls.Add(Me.TenYr_H_PicBox6)
        Me.GroupBox13.Controls.Add(Me.TenYr_E_PicBox9)
        Me.GroupBox13.Controls.Add(Me.TenYr_E_PicBox8)
        Me.GroupBox13.Controls.Add(Me.TenYr_H_PicBox9)
        Me.GroupBox13.Controls.Add(Me.TenYr_H_PicBox8)
        Me.GroupBox13.Location = New System.Drawing.Point(212, 280)
        Me.GroupBox13.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(314, 113)
        Me.GroupBox13.TabIndex = 83
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "10 Year Luck Cycle"
        '
        'TenYr_Age_Values_1
        '
        Me.TenYr_Age_Values_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TenYr_Age_Values_1.Location = New System.Drawing.Point(265, 19)
        Me.TenYr_Age_Values_1.Name = "TenYr_Age_Values_1"
        Me.TenYr_Age_Values_1.Size = New System.Drawing.Size(27, 13)
        Me.TenYr_Age_Values_1.TabIndex = 75
        Me.TenYr_Age_Values_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TenYr_Age_Values_2
        '
        Me.TenYr_Age_Values_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TenYr_Age_Values_2.Location = New System.Drawing.Point(235, 19)
        Me.TenYr_Age_Values_2.Name = "TenYr_Age_Values_2"
        Me.TenYr_Age_Values_2.Size = New System.Drawing.Size(27, 13)
        Me.TenYr_Age_Values_2.TabIndex = 74
        Me.TenYr_Age_Values_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TenYr_Age_Values_3
        '
        Me.TenYr_Age_Values_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TenYr_Age_Values_3.Location = New System.Drawing.Point(205, 19)
        Me.TenYr_Age_Values_3.Name = "TenYr_Age_Values_3"
        Me.TenYr_Age_Values_3.Size = New System.Drawing.Size(27, 13)
        Me.TenYr_Age_Values_3.TabIndex = 73
        Me.TenYr_Age_Values_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TenYr_Age_Values_4
        '
        Me.TenYr_Age_Values_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TenYr_Age_Values_4.Location = New System.Drawing.Point(175, 19)
        Me.TenYr_Age_Values_4.Name = "TenYr_Age_Values_4"
        Me.TenYr_Age_Values_4.Size = New System.Drawing.Size(27, 13)
        Me.TenYr_Age_Values_4.TabIndex = 72
        Me.TenYr_Age_Values_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TenYr_Age_Values_5
        '
        Me.TenYr_Age_Values_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TenYr_Age_Values_5.Location = New System.Drawing.Point(145, 19)
        Me.TenYr_Age_Values_5.Name = "TenYr_Age_Values_5"
        Me.TenYr_Age_Values_5.Size = New System.Drawing.Size(27, 13)
        Me.TenYr_Age_Values_5.TabIndex = 71
        Me.TenYr_Age_Values_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TenYr_Age_Values_6
        '
        Me.TenYr_Age_Values_6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TenYr_Age_Values_6.Location = New System.Drawing.Point(114, 19)
        Me.TenYr_Age_Values_6.Name = "TenYr_Age_Values_6"
        Me.TenYr_Age_Values_6.Size = New System.Drawing.Size(27, 13)
        Me.TenYr_Age_Values_6.TabIndex = 70
        Me.TenYr_Age_Values_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TenYr_Age_Values_7
        '
        Me.TenYr_Age_Values_7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TenYr_Age_Values_7.Location = New System.Drawing.Point(84, 19)
        Me.TenYr_Age_Values_7.Name = "TenYr_Age_Values_7"
        Me.TenYr_Age_Values_7.Size = New System.Drawing.Size(27, 13)
        Me.TenYr_Age_Values_7.TabIndex = 69
        Me.TenYr_Age_Values_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TenYr_Age_Values_8
        '
        Me.TenYr_Age_Values_8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TenYr_Age_Values_8.Location = New System.Drawing.Point(54, 19)
        Me.TenYr_Age_Values_8.Name = "TenYr_Age_Values_8"
        Me.TenYr_Age_Values_8.Size = New System.Drawing.Size(27, 13)
        Me.TenYr_Age_Values_8.TabIndex = 68
        Me.TenYr_Age_Values_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TenYr_Age_Values_9
        '
        Me.TenYr_Age_Values_9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TenYr_Age_Values_9.Location = New System.Drawing.Point(24, 19)
        Me.TenYr_Age_Values_9.Name = "TenYr_Age_Values_9"
        Me.TenYr_Age_Values_9.Size = New System.Drawing.Size(27, 13)
        Me.TenYr_Age_Values_9.TabIndex = 67
        Me.TenYr_Age_Values_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TenYr_E_PicBox1
        '
        Me.TenYr_E_PicBox1.Enabled = False
        Me.TenYr_E_PicBox1.Location = New System.Drawing.Point(265, 73)
        Me.TenYr_E_PicBox1.Name = "TenYr_E_PicBox1"
        Me.TenYr_E_PicBox1.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_E_PicBox1.TabIndex = 66
        Me.TenYr_E_PicBox1.TabStop = False
        '
        'TenYr_H_PicBox1
        '
        Me.TenYr_H_PicBox1.Enabled = False
        Me.TenYr_H_PicBox1.Location = New System.Drawing.Point(265, 37)
        Me.TenYr_H_PicBox1.Name = "TenYr_H_PicBox1"
        Me.TenYr_H_PicBox1.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_H_PicBox1.TabIndex = 65
        Me.TenYr_H_PicBox1.TabStop = False
        '
        'TenYr_E_PicBox3
        '
        Me.TenYr_E_PicBox3.Enabled = False
        Me.TenYr_E_PicBox3.Location = New System.Drawing.Point(205, 73)
        Me.TenYr_E_PicBox3.Name = "TenYr_E_PicBox3"
        Me.TenYr_E_PicBox3.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_E_PicBox3.TabIndex = 64
        Me.TenYr_E_PicBox3.TabStop = False
        '
        'TenYr_E_PicBox2
        '
        Me.TenYr_E_PicBox2.Enabled = False
        Me.TenYr_E_PicBox2.Location = New System.Drawing.Point(235, 73)
        Me.TenYr_E_PicBox2.Name = "TenYr_E_PicBox2"
        Me.TenYr_E_PicBox2.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_E_PicBox2.TabIndex = 63
        Me.TenYr_E_PicBox2.TabStop = False
        '
        'TenYr_H_PicBox3
        '
        Me.TenYr_H_PicBox3.Enabled = False
        Me.TenYr_H_PicBox3.Location = New System.Drawing.Point(205, 37)
        Me.TenYr_H_PicBox3.Name = "TenYr_H_PicBox3"
        Me.TenYr_H_PicBox3.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_H_PicBox3.TabIndex = 62
        Me.TenYr_H_PicBox3.TabStop = False
        '
        'TenYr_H_PicBox2
        '
        Me.TenYr_H_PicBox2.Enabled = False
        Me.TenYr_H_PicBox2.Location = New System.Drawing.Point(235, 37)
        Me.TenYr_H_PicBox2.Name = "TenYr_H_PicBox2"
        Me.TenYr_H_PicBox2.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_H_PicBox2.TabIndex = 61
        Me.TenYr_H_PicBox2.TabStop = False
        '
        'TenYr_E_PicBox5
        '
        Me.TenYr_E_PicBox5.Enabled = False
        Me.TenYr_E_PicBox5.Location = New System.Drawing.Point(145, 73)
        Me.TenYr_E_PicBox5.Name = "TenYr_E_PicBox5"
        Me.TenYr_E_PicBox5.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_E_PicBox5.TabIndex = 60
        Me.TenYr_E_PicBox5.TabStop = False
        '
        'TenYr_E_PicBox4
        '
        Me.TenYr_E_PicBox4.Enabled = False
        Me.TenYr_E_PicBox4.Location = New System.Drawing.Point(175, 73)
        Me.TenYr_E_PicBox4.Name = "TenYr_E_PicBox4"
        Me.TenYr_E_PicBox4.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_E_PicBox4.TabIndex = 59
        Me.TenYr_E_PicBox4.TabStop = False
        '
        'TenYr_H_PicBox5
        '
        Me.TenYr_H_PicBox5.Enabled = False
        Me.TenYr_H_PicBox5.Location = New System.Drawing.Point(145, 37)
        Me.TenYr_H_PicBox5.Name = "TenYr_H_PicBox5"
        Me.TenYr_H_PicBox5.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_H_PicBox5.TabIndex = 58
        Me.TenYr_H_PicBox5.TabStop = False
        '
        'TenYr_H_PicBox4
        '
        Me.TenYr_H_PicBox4.Enabled = False
        Me.TenYr_H_PicBox4.Location = New System.Drawing.Point(175, 37)
        Me.TenYr_H_PicBox4.Name = "TenYr_H_PicBox4"
        Me.TenYr_H_PicBox4.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_H_PicBox4.TabIndex = 57
        Me.TenYr_H_PicBox4.TabStop = False
        '
        'TenYr_E_PicBox7
        '
        Me.TenYr_E_PicBox7.Enabled = False
        Me.TenYr_E_PicBox7.Location = New System.Drawing.Point(84, 73)
        Me.TenYr_E_PicBox7.Name = "TenYr_E_PicBox7"
        Me.TenYr_E_PicBox7.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_E_PicBox7.TabIndex = 56
        Me.TenYr_E_PicBox7.TabStop = False
        '
        'TenYr_E_PicBox6
        '
        Me.TenYr_E_PicBox6.Enabled = False
        Me.TenYr_E_PicBox6.Location = New System.Drawing.Point(114, 73)
        Me.TenYr_E_PicBox6.Name = "TenYr_E_PicBox6"
        Me.TenYr_E_PicBox6.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_E_PicBox6.TabIndex = 55
        Me.TenYr_E_PicBox6.TabStop = False
        '
        'TenYr_H_PicBox7
        '
        Me.TenYr_H_PicBox7.Enabled = False
        Me.TenYr_H_PicBox7.Location = New System.Drawing.Point(84, 37)
        Me.TenYr_H_PicBox7.Name = "TenYr_H_PicBox7"
        Me.TenYr_H_PicBox7.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_H_PicBox7.TabIndex = 54
        Me.TenYr_H_PicBox7.TabStop = False
        '
        'TenYr_H_PicBox6
        '
        Me.TenYr_H_PicBox6.Enabled = False
        Me.TenYr_H_PicBox6.Location = New System.Drawing.Point(114, 37)
        Me.TenYr_H_PicBox6.Name = "TenYr_H_PicBox6"
        Me.TenYr_H_PicBox6.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_H_PicBox6.TabIndex = 53
        Me.TenYr_H_PicBox6.TabStop = False
        '
        'TenYr_E_PicBox9
        '
        Me.TenYr_E_PicBox9.Enabled = False
        Me.TenYr_E_PicBox9.Location = New System.Drawing.Point(24, 73)
        Me.TenYr_E_PicBox9.Name = "TenYr_E_PicBox9"
        Me.TenYr_E_PicBox9.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_E_PicBox9.TabIndex = 52
        Me.TenYr_E_PicBox9.TabStop = False
        '
        'TenYr_E_PicBox8
        '
        Me.TenYr_E_PicBox8.Enabled = False
        Me.TenYr_E_PicBox8.Location = New System.Drawing.Point(54, 73)
        Me.TenYr_E_PicBox8.Name = "TenYr_E_PicBox8"
        Me.TenYr_E_PicBox8.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_E_PicBox8.TabIndex = 51
        Me.TenYr_E_PicBox8.TabStop = False
        '
        'TenYr_H_PicBox9
        '
        Me.TenYr_H_PicBox9.Enabled = False
        Me.TenYr_H_PicBox9.Location = New System.Drawing.Point(24, 37)
        Me.TenYr_H_PicBox9.Name = "TenYr_H_PicBox9"
        Me.TenYr_H_PicBox9.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_H_PicBox9.TabIndex = 50
        Me.TenYr_H_PicBox9.TabStop = False
        '
        'TenYr_H_PicBox8
        '
        Me.TenYr_H_PicBox8.Enabled = False
        Me.TenYr_H_PicBox8.Location = New System.Drawing.Point(54, 37)
        Me.TenYr_H_PicBox8.Name = "TenYr_H_PicBox8"
        Me.TenYr_H_PicBox8.Size = New System.Drawing.Size(27, 31)
        Me.TenYr_H_PicBox8.TabIndex = 49
        Me.TenYr_H_PicBox8.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox14.Controls.Add(Me.Label_DOB)
        Me.GroupBox14.Controls.Add(Me.Label_PersonName)
        Me.GroupBox14.Location = New System.Drawing.Point(213, 10)
        Me.GroupBox14.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(314, 43)
        Me.GroupBox14.TabIndex = 84
        Me.GroupBox14.TabStop = False
        '
        'Label_DOB
        '
        Me.Label_DOB.AutoSize = True
        Me.Label_DOB.Location = New System.Drawing.Point(4, 27)
        Me.Label_DOB.Name = "Label_DOB"
        Me.Label_DOB.Size = New System.Drawing.Size(30, 13)
        Me.Label_DOB.TabIndex = 56
        Me.Label_DOB.Text = "DOB"
        '
        'Label_PersonName
        '
        Me.Label_PersonName.AutoSize = True
        Me.Label_PersonName.Location = New System.Drawing.Point(4, 11)
        Me.Label_PersonName.Name = "Label_PersonName"
        Me.Label_PersonName.Size = New System.Drawing.Size(35, 13)
        Me.Label_PersonName.TabIndex = 55
        Me.Label_PersonName.Text = "Name"
        '
        'GroupBox15
        '
        Me.GroupBox15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox15.Controls.Add(Me.Button_DatePicker)
        Me.GroupBox15.Controls.Add(Me.RadioButton_Female)
        Me.GroupBox15.Controls.Add(Me.RadioButton_Male)
        Me.GroupBox15.Controls.Add(Me.Label4)
        Me.GroupBox15.Controls.Add(Me.Button_PlotChart)
        Me.GroupBox15.Controls.Add(Me.TextBox_TOB)
        Me.GroupBox15.Controls.Add(Me.Label3)
        Me.GroupBox15.Controls.Add(Me.TextBox_DOB)
        Me.GroupBox15.Controls.Add(Me.TextBox_Name)
        Me.GroupBox15.Controls.Add(Me.Label1)
        Me.GroupBox15.Controls.Add(Me.Label2)
        Me.GroupBox15.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox15.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(198, 269)
        Me.GroupBox15.TabIndex = 85
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Input Person Data"
        '
        'Button_DatePicker
        '
        Me.Button_DatePicker.BackColor = System.Drawing.Color.Gainsboro
        Me.Button_DatePicker.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_DatePicker.Location = New System.Drawing.Point(122, 79)
        Me.Button_DatePicker.Name = "Button_DatePicker"
        Me.Button_DatePicker.Size = New System.Drawing.Size(67, 19)
        Me.Button_DatePicker.TabIndex = 87
        Me.Button_DatePicker.Text = "PickDate"
        Me.Button_DatePicker.UseVisualStyleBackColor = False
        '
        'RadioButton_Female
        '
        Me.RadioButton_Female.AutoSize = True
        Me.RadioButton_Female.Location = New System.Drawing.Point(109, 160)
        Me.RadioButton_Female.Name = "RadioButton_Female"
        Me.RadioButton_Female.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton_Female.TabIndex = 86
        Me.RadioButton_Female.TabStop = True
        Me.RadioButton_Female.Text = "Female"
        Me.RadioButton_Female.UseVisualStyleBackColor = True
        '
        'RadioButton_Male
        '
        Me.RadioButton_Male.AutoSize = True
        Me.RadioButton_Male.Location = New System.Drawing.Point(34, 161)
        Me.RadioButton_Male.Name = "RadioButton_Male"
        Me.RadioButton_Male.Size = New System.Drawing.Size(48, 17)
        Me.RadioButton_Male.TabIndex = 63
        Me.RadioButton_Male.TabStop = True
        Me.RadioButton_Male.Text = "Male"
        Me.RadioButton_Male.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 141)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Gender"
        '
        'Button_PlotChart
        '
        Me.Button_PlotChart.BackColor = System.Drawing.Color.OrangeRed
        Me.Button_PlotChart.Location = New System.Drawing.Point(10, 228)
        Me.Button_PlotChart.Name = "Button_PlotChart"
        Me.Button_PlotChart.Size = New System.Drawing.Size(180, 29)
        Me.Button_PlotChart.TabIndex = 61
        Me.Button_PlotChart.Text = "Plot Chart"
        Me.Button_PlotChart.UseVisualStyleBackColor = False
        '
        'TextBox_TOB
        '
        Me.TextBox_TOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_TOB.Location = New System.Drawing.Point(10, 118)
        Me.TextBox_TOB.MaxLength = 4
        Me.TextBox_TOB.Name = "TextBox_TOB"
        Me.TextBox_TOB.Size = New System.Drawing.Size(94, 20)
        Me.TextBox_TOB.TabIndex = 60
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Time of birth (24hrs)"
        '
        'TextBox_DOB
        '
        Me.TextBox_DOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_DOB.Location = New System.Drawing.Point(10, 79)
        Me.TextBox_DOB.Name = "TextBox_DOB"
        Me.TextBox_DOB.Size = New System.Drawing.Size(94, 20)
        Me.TextBox_DOB.TabIndex = 58
        '
        'TextBox_Name
        '
        Me.TextBox_Name.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Name.Location = New System.Drawing.Point(10, 40)
        Me.TextBox_Name.Name = "TextBox_Name"
        Me.TextBox_Name.Size = New System.Drawing.Size(182, 20)
        Me.TextBox_Name.TabIndex = 57
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 13)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Birthdate (eg mm/dd/yyyy)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "Name"
        '
        'GroupBox16
        '
        Me.GroupBox16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox16.Controls.Add(Me.TextBox4)
        Me.GroupBox16.Location = New System.Drawing.Point(10, 281)
        Me.GroupBox16.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(198, 112)
        Me.GroupBox16.TabIndex = 86
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Additional Information"
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Location = New System.Drawing.Point(11, 19)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(180, 85)
        Me.TextBox4.TabIndex = 0
        Me.TextBox4.Text = "PC Version " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Visit " & _
            "Website for more information." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wr" & _
            "itten by Alex Porter, 2008" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(10, 397)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(237, 18)
        Me.TextBox1.TabIndex = 87
        Me.TextBox1.Text = "http://chartsite.example/home"
        '
        'TextBox_BuildInfo
        '
        Me.TextBox_BuildInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_BuildInfo.Location = New System.Drawing.Point(453, 397)
        Me.TextBox_BuildInfo.Multiline = True
        Me.TextBox_BuildInfo.Name = "TextBox_BuildInfo"
        Me.TextBox_BuildInfo.Size = New System.Drawing.Size(68, 16)
        Me.TextBox_BuildInfo.TabIndex = 90
        Me.TextBox_BuildInfo.Text = "Build version"
        '
        'Form_GUI_FreeEdition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(537, 414)
        Me.Controls.Add(Me.TextBox_BuildInfo)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_GUI_FreeEdition"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DM 4 Chart ver1.00 *Free Edition*"
        CType(Me.H_Time_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.H_Day_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.H_Month_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.H_Year_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.E_Year_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.E_Month_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.E_Day_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.E_Time_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.Hid_Time_PicBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hid_Time_PicBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hid_Time_PicBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.Hid_Day_PicBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hid_Day_PicBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hid_Day_PicBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.Hid_Month_PicBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hid_Month_PicBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hid_Month_PicBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        CType(Me.Hid_Year_PicBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hid_Year_PicBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hid_Year_PicBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.TenYr_E_PicBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_H_PicBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_E_PicBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_E_PicBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_H_PicBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_H_PicBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_E_PicBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_E_PicBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_H_PicBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_H_PicBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_E_PicBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_E_PicBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_H_PicBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_H_PicBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_E_PicBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_E_PicBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_H_PicBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenYr_H_PicBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents H_Time_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents H_Day_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents H_Month_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents H_Year_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents E_Year_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents E_Month_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents E_Day_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents E_Time_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Hid_Time_PicBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Hid_Time_PicBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Hid_Time_PicBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Hid_Day_PicBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Hid_Day_PicBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Hid_Day_PicBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Hid_Month_PicBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Hid_Month_PicBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Hid_Month_PicBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Hid_Year_PicBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Hid_Year_PicBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Hid_Year_PicBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents TenYr_E_PicBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_H_PicBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_E_PicBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_E_PicBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_H_PicBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_H_PicBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_E_PicBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_E_PicBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_H_PicBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_H_PicBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_E_PicBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_E_PicBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_H_PicBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_H_PicBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_E_PicBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_E_PicBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_H_PicBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents TenYr_H_PicBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_DOB As System.Windows.Forms.Label
    Friend WithEvents Label_PersonName As System.Windows.Forms.Label
    Friend WithEvents TenYr_Age_Values_9 As System.Windows.Forms.TextBox
    Friend WithEvents TenYr_Age_Values_8 As System.Windows.Forms.TextBox
    Friend WithEvents TenYr_Age_Values_1 As System.Windows.Forms.TextBox
    Friend WithEvents TenYr_Age_Values_2 As System.Windows.Forms.TextBox
    Friend WithEvents TenYr_Age_Values_3 As System.Windows.Forms.TextBox
    Friend WithEvents TenYr_Age_Values_4 As System.Windows.Forms.TextBox
    Friend WithEvents TenYr_Age_Values_5 As System.Windows.Forms.TextBox
    Friend WithEvents TenYr_Age_Values_6 As System.Windows.Forms.TextBox
    Friend WithEvents TenYr_Age_Values_7 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Name As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_TOB As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_DOB As System.Windows.Forms.TextBox
    Friend WithEvents Button_PlotChart As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_Female As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Male As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button_DatePicker As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_BuildInfo As System.Windows.Forms.TextBox
End Class
