<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ParentsHealthModule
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ParentsHealthModule))
        Me.Button_CopytoClipboard = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TextBox_Summary = New System.Windows.Forms.TextBox()
        Me.Button_Compute = New System.Windows.Forms.Button()
        Me.List_NameList = New System.Windows.Forms.ListBox()
        Me.Button_ClearAll = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TextBox_NumberofYears = New System.Windows.Forms.TextBox()
        Me.CheckBox_DebugMode = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox_StartYear = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_CopytoClipboard
        '
        Me.Button_CopytoClipboard.Location = New System.Drawing.Point(26, 161)
        Me.Button_CopytoClipboard.Name = "Button_CopytoClipboard"
        Me.Button_CopytoClipboard.Size = New System.Drawing.Size(163, 26)
        Me.Button_CopytoClipboard.TabIndex = 5
        Me.Button_CopytoClipboard.Text = "Copy above to ClipBoard"
        Me.Button_CopytoClipboard.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Button_CopytoClipboard)
        Me.GroupBox8.Controls.Add(Me.TextBox_Summary)
        Me.GroupBox8.Location = New System.Drawing.Point(228, 9)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(215, 195)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Results (List of years to note)"
        '
        'TextBox_Summary
        '
        Me.TextBox_Summary.Location = New System.Drawing.Point(11, 17)
        Me.TextBox_Summary.Multiline = True
        Me.TextBox_Summary.Name = "TextBox_Summary"
        Me.TextBox_Summary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_Summary.Size = New System.Drawing.Size(194, 138)
        Me.TextBox_Summary.TabIndex = 3
        '
        'Button_Compute
        '
        Me.Button_Compute.BackColor = System.Drawing.Color.Red
        Me.Button_Compute.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Compute.Location = New System.Drawing.Point(239, 210)
        Me.Button_Compute.Name = "Button_Compute"
        Me.Button_Compute.Size = New System.Drawing.Size(194, 30)
        Me.Button_Compute.TabIndex = 7
        Me.Button_Compute.Text = "Compute"
        Me.Button_Compute.UseVisualStyleBackColor = False
        '
        'List_NameList
        '
        Me.List_NameList.FormattingEnabled = True
        Me.List_NameList.Location = New System.Drawing.Point(9, 17)
        Me.List_NameList.Name = "List_NameList"
        Me.List_NameList.ScrollAlwaysVisible = True
        Me.List_NameList.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List_NameList.Size = New System.Drawing.Size(180, 121)
        Me.List_NameList.TabIndex = 14
        '
        'Button_ClearAll
        '
        Me.Button_ClearAll.Location = New System.Drawing.Point(31, 164)
        Me.Button_ClearAll.Name = "Button_ClearAll"
        Me.Button_ClearAll.Size = New System.Drawing.Size(145, 21)
        Me.Button_ClearAll.TabIndex = 12
        Me.Button_ClearAll.Text = "Clear All"
        Me.Button_ClearAll.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.List_NameList)
        Me.GroupBox1.Controls.Add(Me.Button_ClearAll)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(201, 195)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step 1: Select the Data"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 261)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(431, 85)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "List of things to note"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(385, 52)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TextBox_NumberofYears)
        Me.GroupBox6.Location = New System.Drawing.Point(115, 210)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(98, 43)
        Me.GroupBox6.TabIndex = 13
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "No. of Years"
        '
        'TextBox_NumberofYears
        '
        Me.TextBox_NumberofYears.Location = New System.Drawing.Point(6, 17)
        Me.TextBox_NumberofYears.Name = "TextBox_NumberofYears"
        Me.TextBox_NumberofYears.Size = New System.Drawing.Size(86, 20)
        Me.TextBox_NumberofYears.TabIndex = 0
        '
        'CheckBox_DebugMode
        '
        Me.CheckBox_DebugMode.AutoSize = True
        Me.CheckBox_DebugMode.Location = New System.Drawing.Point(295, 246)
        Me.CheckBox_DebugMode.Name = "CheckBox_DebugMode"
        Me.CheckBox_DebugMode.Size = New System.Drawing.Size(88, 17)
        Me.CheckBox_DebugMode.TabIndex = 14
        Me.CheckBox_DebugMode.Text = "Debug Mode"
        Me.CheckBox_DebugMode.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox_StartYear)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 210)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(97, 43)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Start Year"
        '
        'TextBox_StartYear
        '
        Me.TextBox_StartYear.Location = New System.Drawing.Point(9, 17)
        Me.TextBox_StartYear.Name = "TextBox_StartYear"
        Me.TextBox_StartYear.Size = New System.Drawing.Size(82, 20)
        Me.TextBox_StartYear.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "*Select only siblings"
        '
        'Form_ParentsHealthModule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 368)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.CheckBox_DebugMode)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Button_Compute)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form_ParentsHealthModule"
        Me.Text = "Parents Health Check"
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_CopytoClipboard As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Summary As System.Windows.Forms.TextBox
    Friend WithEvents Button_Compute As System.Windows.Forms.Button
    Friend WithEvents List_NameList As System.Windows.Forms.ListBox
    Friend WithEvents Button_ClearAll As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_NumberofYears As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_DebugMode As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_StartYear As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
