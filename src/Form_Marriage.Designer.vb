<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Marriage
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.List_NameList = New System.Windows.Forms.ListBox
        Me.Label_SelectionNumber = New System.Windows.Forms.Label
        Me.Button_ClearAll = New System.Windows.Forms.Button
        Me.Button_Compute = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CheckBox_DebugMode = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TextBox_NumberofYears = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.DeityFilter_Close = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Opening = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Harvest = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Success = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Danger = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Destruction = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Initiate = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Stability = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Balance = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Full = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Removal = New System.Windows.Forms.CheckBox
        Me.DeityFilter_Establishment = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CheckBox_DaySupportEnable = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.FilterMode_Year = New System.Windows.Forms.CheckBox
        Me.FilterMode_Month = New System.Windows.Forms.CheckBox
        Me.FilterMode_Day = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TextBox_ParticularDayResult = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button_CheckParticularDate = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox_ParticularDay = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button_CopytoClipboard = New System.Windows.Forms.Button
        Me.TextBox_SummaryHour = New System.Windows.Forms.TextBox
        Me.TextBox_Summary = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.List_NameList)
        Me.GroupBox1.Controls.Add(Me.Label_SelectionNumber)
        Me.GroupBox1.Controls.Add(Me.Button_ClearAll)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(336, 174)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step 1: Enter the Data"
        '
        'List_NameList
        '
        Me.List_NameList.FormattingEnabled = True
        Me.List_NameList.Location = New System.Drawing.Point(9, 17)
        Me.List_NameList.Name = "List_NameList"
        Me.List_NameList.ScrollAlwaysVisible = True
        Me.List_NameList.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List_NameList.Size = New System.Drawing.Size(321, 121)
        Me.List_NameList.TabIndex = 14
        '
        'Label_SelectionNumber
        '
        Me.Label_SelectionNumber.AutoSize = True
        Me.Label_SelectionNumber.Location = New System.Drawing.Point(11, 147)
        Me.Label_SelectionNumber.Name = "Label_SelectionNumber"
        Me.Label_SelectionNumber.Size = New System.Drawing.Size(161, 13)
        Me.Label_SelectionNumber.TabIndex = 13
        Me.Label_SelectionNumber.Text = "Select up to 6 peson to compute"
        '
        'Button_ClearAll
        '
        Me.Button_ClearAll.Location = New System.Drawing.Point(185, 147)
        Me.Button_ClearAll.Name = "Button_ClearAll"
        Me.Button_ClearAll.Size = New System.Drawing.Size(145, 21)
        Me.Button_ClearAll.TabIndex = 12
        Me.Button_ClearAll.Text = "Clear All"
        Me.Button_ClearAll.UseVisualStyleBackColor = True
        '
        'Button_Compute
        '
        Me.Button_Compute.BackColor = System.Drawing.Color.Red
        Me.Button_Compute.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Compute.Location = New System.Drawing.Point(362, 399)
        Me.Button_Compute.Name = "Button_Compute"
        Me.Button_Compute.Size = New System.Drawing.Size(187, 30)
        Me.Button_Compute.TabIndex = 1
        Me.Button_Compute.Text = "Compute"
        Me.Button_Compute.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox_DebugMode)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 192)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(336, 237)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Step 2: Select the Options"
        '
        'CheckBox_DebugMode
        '
        Me.CheckBox_DebugMode.AutoSize = True
        Me.CheckBox_DebugMode.Location = New System.Drawing.Point(162, 191)
        Me.CheckBox_DebugMode.Name = "CheckBox_DebugMode"
        Me.CheckBox_DebugMode.Size = New System.Drawing.Size(88, 17)
        Me.CheckBox_DebugMode.TabIndex = 9
        Me.CheckBox_DebugMode.Text = "Debug Mode"
        Me.CheckBox_DebugMode.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox_NumberofYears)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 170)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(83, 51)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Years"
        '
        'TextBox_NumberofYears
        '
        Me.TextBox_NumberofYears.Location = New System.Drawing.Point(7, 18)
        Me.TextBox_NumberofYears.Name = "TextBox_NumberofYears"
        Me.TextBox_NumberofYears.Size = New System.Drawing.Size(65, 20)
        Me.TextBox_NumberofYears.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Close)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Opening)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Harvest)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Success)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Danger)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Destruction)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Initiate)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Stability)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Balance)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Full)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Removal)
        Me.GroupBox5.Controls.Add(Me.DeityFilter_Establishment)
        Me.GroupBox5.Location = New System.Drawing.Point(109, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(219, 158)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Deity Filter"
        '
        'DeityFilter_Close
        '
        Me.DeityFilter_Close.AutoSize = True
        Me.DeityFilter_Close.Location = New System.Drawing.Point(119, 132)
        Me.DeityFilter_Close.Name = "DeityFilter_Close"
        Me.DeityFilter_Close.Size = New System.Drawing.Size(52, 17)
        Me.DeityFilter_Close.TabIndex = 11
        Me.DeityFilter_Close.Text = "Close"
        Me.DeityFilter_Close.UseVisualStyleBackColor = True
        '
        'DeityFilter_Opening
        '
        Me.DeityFilter_Opening.AutoSize = True
        Me.DeityFilter_Opening.Location = New System.Drawing.Point(119, 109)
        Me.DeityFilter_Opening.Name = "DeityFilter_Opening"
        Me.DeityFilter_Opening.Size = New System.Drawing.Size(66, 17)
        Me.DeityFilter_Opening.TabIndex = 10
        Me.DeityFilter_Opening.Text = "Opening"
        Me.DeityFilter_Opening.UseVisualStyleBackColor = True
        '
        'DeityFilter_Harvest
        '
        Me.DeityFilter_Harvest.AutoSize = True
        Me.DeityFilter_Harvest.Location = New System.Drawing.Point(119, 86)
        Me.DeityFilter_Harvest.Name = "DeityFilter_Harvest"
        Me.DeityFilter_Harvest.Size = New System.Drawing.Size(63, 17)
        Me.DeityFilter_Harvest.TabIndex = 9
        Me.DeityFilter_Harvest.Text = "Harvest"
        Me.DeityFilter_Harvest.UseVisualStyleBackColor = True
        '
        'DeityFilter_Success
        '
        Me.DeityFilter_Success.AutoSize = True
        Me.DeityFilter_Success.Location = New System.Drawing.Point(119, 63)
        Me.DeityFilter_Success.Name = "DeityFilter_Success"
        Me.DeityFilter_Success.Size = New System.Drawing.Size(67, 17)
        Me.DeityFilter_Success.TabIndex = 8
        Me.DeityFilter_Success.Text = "Success"
        Me.DeityFilter_Success.UseVisualStyleBackColor = True
        '
        'DeityFilter_Danger
        '
        Me.DeityFilter_Danger.AutoSize = True
        Me.DeityFilter_Danger.Location = New System.Drawing.Point(119, 40)
        Me.DeityFilter_Danger.Name = "DeityFilter_Danger"
        Me.DeityFilter_Danger.Size = New System.Drawing.Size(61, 17)
        Me.DeityFilter_Danger.TabIndex = 7
        Me.DeityFilter_Danger.Text = "Danger"
        Me.DeityFilter_Danger.UseVisualStyleBackColor = True
        '
        'DeityFilter_Destruction
        '
        Me.DeityFilter_Destruction.AutoSize = True
        Me.DeityFilter_Destruction.Location = New System.Drawing.Point(119, 19)
        Me.DeityFilter_Destruction.Name = "DeityFilter_Destruction"
        Me.DeityFilter_Destruction.Size = New System.Drawing.Size(80, 17)
        Me.DeityFilter_Destruction.TabIndex = 6
        Me.DeityFilter_Destruction.Text = "Destruction"
        Me.DeityFilter_Destruction.UseVisualStyleBackColor = True
        '
        'DeityFilter_Initiate
        '
        Me.DeityFilter_Initiate.AutoSize = True
        Me.DeityFilter_Initiate.Location = New System.Drawing.Point(6, 132)
        Me.DeityFilter_Initiate.Name = "DeityFilter_Initiate"
        Me.DeityFilter_Initiate.Size = New System.Drawing.Size(57, 17)
        Me.DeityFilter_Initiate.TabIndex = 5
        Me.DeityFilter_Initiate.Text = "Initiate"
        Me.DeityFilter_Initiate.UseVisualStyleBackColor = True
        '
        'DeityFilter_Stability
        '
        Me.DeityFilter_Stability.AutoSize = True
        Me.DeityFilter_Stability.Location = New System.Drawing.Point(6, 109)
        Me.DeityFilter_Stability.Name = "DeityFilter_Stability"
        Me.DeityFilter_Stability.Size = New System.Drawing.Size(62, 17)
        Me.DeityFilter_Stability.TabIndex = 4
        Me.DeityFilter_Stability.Text = "Stability"
        Me.DeityFilter_Stability.UseVisualStyleBackColor = True
        '
        'DeityFilter_Balance
        '
        Me.DeityFilter_Balance.AutoSize = True
        Me.DeityFilter_Balance.Location = New System.Drawing.Point(6, 86)
        Me.DeityFilter_Balance.Name = "DeityFilter_Balance"
        Me.DeityFilter_Balance.Size = New System.Drawing.Size(65, 17)
        Me.DeityFilter_Balance.TabIndex = 3
        Me.DeityFilter_Balance.Text = "Balance"
        Me.DeityFilter_Balance.UseVisualStyleBackColor = True
        '
        'DeityFilter_Full
        '
        Me.DeityFilter_Full.AutoSize = True
        Me.DeityFilter_Full.Location = New System.Drawing.Point(6, 63)
        Me.DeityFilter_Full.Name = "DeityFilter_Full"
        Me.DeityFilter_Full.Size = New System.Drawing.Size(42, 17)
        Me.DeityFilter_Full.TabIndex = 2
        Me.DeityFilter_Full.Text = "Full"
        Me.DeityFilter_Full.UseVisualStyleBackColor = True
        '
        'DeityFilter_Removal
        '
        Me.DeityFilter_Removal.AutoSize = True
        Me.DeityFilter_Removal.Location = New System.Drawing.Point(6, 40)
        Me.DeityFilter_Removal.Name = "DeityFilter_Removal"
        Me.DeityFilter_Removal.Size = New System.Drawing.Size(68, 17)
        Me.DeityFilter_Removal.TabIndex = 1
        Me.DeityFilter_Removal.Text = "Removal"
        Me.DeityFilter_Removal.UseVisualStyleBackColor = True
        '
        'DeityFilter_Establishment
        '
        Me.DeityFilter_Establishment.AutoSize = True
        Me.DeityFilter_Establishment.Location = New System.Drawing.Point(6, 19)
        Me.DeityFilter_Establishment.Name = "DeityFilter_Establishment"
        Me.DeityFilter_Establishment.Size = New System.Drawing.Size(91, 17)
        Me.DeityFilter_Establishment.TabIndex = 0
        Me.DeityFilter_Establishment.Text = "Establishment"
        Me.DeityFilter_Establishment.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBox_DaySupportEnable)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 114)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(82, 50)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Day Support"
        '
        'CheckBox_DaySupportEnable
        '
        Me.CheckBox_DaySupportEnable.AutoSize = True
        Me.CheckBox_DaySupportEnable.Location = New System.Drawing.Point(6, 19)
        Me.CheckBox_DaySupportEnable.Name = "CheckBox_DaySupportEnable"
        Me.CheckBox_DaySupportEnable.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox_DaySupportEnable.TabIndex = 6
        Me.CheckBox_DaySupportEnable.Text = "Enable"
        Me.CheckBox_DaySupportEnable.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.FilterMode_Year)
        Me.GroupBox3.Controls.Add(Me.FilterMode_Month)
        Me.GroupBox3.Controls.Add(Me.FilterMode_Day)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(82, 89)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Filter Mode"
        '
        'FilterMode_Year
        '
        Me.FilterMode_Year.AutoSize = True
        Me.FilterMode_Year.Location = New System.Drawing.Point(6, 63)
        Me.FilterMode_Year.Name = "FilterMode_Year"
        Me.FilterMode_Year.Size = New System.Drawing.Size(48, 17)
        Me.FilterMode_Year.TabIndex = 2
        Me.FilterMode_Year.Text = "Year"
        Me.FilterMode_Year.UseVisualStyleBackColor = True
        '
        'FilterMode_Month
        '
        Me.FilterMode_Month.AutoSize = True
        Me.FilterMode_Month.Location = New System.Drawing.Point(6, 40)
        Me.FilterMode_Month.Name = "FilterMode_Month"
        Me.FilterMode_Month.Size = New System.Drawing.Size(56, 17)
        Me.FilterMode_Month.TabIndex = 1
        Me.FilterMode_Month.Text = "Month"
        Me.FilterMode_Month.UseVisualStyleBackColor = True
        '
        'FilterMode_Day
        '
        Me.FilterMode_Day.AutoSize = True
        Me.FilterMode_Day.Location = New System.Drawing.Point(6, 19)
        Me.FilterMode_Day.Name = "FilterMode_Day"
        Me.FilterMode_Day.Size = New System.Drawing.Size(45, 17)
        Me.FilterMode_Day.TabIndex = 0
        Me.FilterMode_Day.Text = "Day"
        Me.FilterMode_Day.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TextBox_ParticularDayResult)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Button_CheckParticularDate)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.TextBox_ParticularDay)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 435)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(551, 72)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Check a particular day"
        '
        'TextBox_ParticularDayResult
        '
        Me.TextBox_ParticularDayResult.Location = New System.Drawing.Point(286, 19)
        Me.TextBox_ParticularDayResult.Multiline = True
        Me.TextBox_ParticularDayResult.Name = "TextBox_ParticularDayResult"
        Me.TextBox_ParticularDayResult.Size = New System.Drawing.Size(251, 47)
        Me.TextBox_ParticularDayResult.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(215, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Type of Day"
        '
        'Button_CheckParticularDate
        '
        Me.Button_CheckParticularDate.Location = New System.Drawing.Point(167, 19)
        Me.Button_CheckParticularDate.Name = "Button_CheckParticularDate"
        Me.Button_CheckParticularDate.Size = New System.Drawing.Size(39, 26)
        Me.Button_CheckParticularDate.TabIndex = 2
        Me.Button_CheckParticularDate.Text = "-->"
        Me.Button_CheckParticularDate.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter the date  (mm/dd/yyyy)"
        '
        'TextBox_ParticularDay
        '
        Me.TextBox_ParticularDay.Location = New System.Drawing.Point(10, 33)
        Me.TextBox_ParticularDay.Name = "TextBox_ParticularDay"
        Me.TextBox_ParticularDay.Size = New System.Drawing.Size(145, 20)
        Me.TextBox_ParticularDay.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.Button_CopytoClipboard)
        Me.GroupBox8.Controls.Add(Me.TextBox_SummaryHour)
        Me.GroupBox8.Controls.Add(Me.TextBox_Summary)
        Me.GroupBox8.Location = New System.Drawing.Point(354, 12)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(211, 381)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Results"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 243)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(195, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "List of Good Hours for the Selected Day"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "List of Good Days"
        '
        'Button_CopytoClipboard
        '
        Me.Button_CopytoClipboard.Location = New System.Drawing.Point(16, 209)
        Me.Button_CopytoClipboard.Name = "Button_CopytoClipboard"
        Me.Button_CopytoClipboard.Size = New System.Drawing.Size(179, 26)
        Me.Button_CopytoClipboard.TabIndex = 5
        Me.Button_CopytoClipboard.Text = "Copy above to ClipBoard"
        Me.Button_CopytoClipboard.UseVisualStyleBackColor = True
        '
        'TextBox_SummaryHour
        '
        Me.TextBox_SummaryHour.Location = New System.Drawing.Point(11, 262)
        Me.TextBox_SummaryHour.Multiline = True
        Me.TextBox_SummaryHour.Name = "TextBox_SummaryHour"
        Me.TextBox_SummaryHour.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_SummaryHour.Size = New System.Drawing.Size(194, 113)
        Me.TextBox_SummaryHour.TabIndex = 4
        '
        'TextBox_Summary
        '
        Me.TextBox_Summary.Location = New System.Drawing.Point(11, 33)
        Me.TextBox_Summary.Multiline = True
        Me.TextBox_Summary.Name = "TextBox_Summary"
        Me.TextBox_Summary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_Summary.Size = New System.Drawing.Size(194, 168)
        Me.TextBox_Summary.TabIndex = 3
        '
        'Form_Marriage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(577, 519)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button_Compute)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form_Marriage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Marriage Module"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_ClearAll As System.Windows.Forms.Button
    Friend WithEvents Label_SelectionNumber As System.Windows.Forms.Label
    Friend WithEvents Button_Compute As System.Windows.Forms.Button
    Friend WithEvents List_NameList As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents FilterMode_Year As System.Windows.Forms.CheckBox
    Friend WithEvents FilterMode_Month As System.Windows.Forms.CheckBox
    Friend WithEvents FilterMode_Day As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents DeityFilter_Close As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Opening As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Harvest As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Success As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Danger As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Destruction As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Initiate As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Stability As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Balance As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Full As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Removal As System.Windows.Forms.CheckBox
    Friend WithEvents DeityFilter_Establishment As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_DaySupportEnable As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_NumberofYears As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_ParticularDayResult As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button_CheckParticularDate As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_ParticularDay As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_CopytoClipboard As System.Windows.Forms.Button
    Friend WithEvents TextBox_SummaryHour As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Summary As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_DebugMode As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
