<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_LPModule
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
        Me.Button_Compute = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.List_LuckPeriod = New System.Windows.Forms.ListBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.List_YearPeriod = New System.Windows.Forms.ListBox
        Me.Text_Summary = New System.Windows.Forms.GroupBox
        Me.TextBox_Summary = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Text_Summary.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.List_NameList)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(268, 149)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step 1: Select a person"
        '
        'List_NameList
        '
        Me.List_NameList.FormattingEnabled = True
        Me.List_NameList.Location = New System.Drawing.Point(9, 17)
        Me.List_NameList.Name = "List_NameList"
        Me.List_NameList.ScrollAlwaysVisible = True
        Me.List_NameList.Size = New System.Drawing.Size(250, 121)
        Me.List_NameList.TabIndex = 14
        '
        'Button_Compute
        '
        Me.Button_Compute.BackColor = System.Drawing.Color.Red
        Me.Button_Compute.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Compute.Location = New System.Drawing.Point(51, 167)
        Me.Button_Compute.Name = "Button_Compute"
        Me.Button_Compute.Size = New System.Drawing.Size(187, 30)
        Me.Button_Compute.TabIndex = 2
        Me.Button_Compute.Text = "Compute"
        Me.Button_Compute.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.List_LuckPeriod)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 203)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(135, 149)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Step 3: Select the Period"
        '
        'List_LuckPeriod
        '
        Me.List_LuckPeriod.FormattingEnabled = True
        Me.List_LuckPeriod.Location = New System.Drawing.Point(9, 30)
        Me.List_LuckPeriod.Name = "List_LuckPeriod"
        Me.List_LuckPeriod.ScrollAlwaysVisible = True
        Me.List_LuckPeriod.Size = New System.Drawing.Size(111, 108)
        Me.List_LuckPeriod.TabIndex = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.List_YearPeriod)
        Me.GroupBox3.Location = New System.Drawing.Point(153, 203)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(127, 149)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Step 4: Select the Year"
        '
        'List_YearPeriod
        '
        Me.List_YearPeriod.FormattingEnabled = True
        Me.List_YearPeriod.Location = New System.Drawing.Point(9, 30)
        Me.List_YearPeriod.Name = "List_YearPeriod"
        Me.List_YearPeriod.ScrollAlwaysVisible = True
        Me.List_YearPeriod.Size = New System.Drawing.Size(100, 108)
        Me.List_YearPeriod.TabIndex = 14
        '
        'Text_Summary
        '
        Me.Text_Summary.Controls.Add(Me.TextBox_Summary)
        Me.Text_Summary.Location = New System.Drawing.Point(286, 12)
        Me.Text_Summary.Name = "Text_Summary"
        Me.Text_Summary.Size = New System.Drawing.Size(268, 340)
        Me.Text_Summary.TabIndex = 5
        Me.Text_Summary.TabStop = False
        Me.Text_Summary.Text = "Results"
        '
        'TextBox_Summary
        '
        Me.TextBox_Summary.Location = New System.Drawing.Point(6, 17)
        Me.TextBox_Summary.Multiline = True
        Me.TextBox_Summary.Name = "TextBox_Summary"
        Me.TextBox_Summary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_Summary.Size = New System.Drawing.Size(256, 311)
        Me.TextBox_Summary.TabIndex = 0
        '
        'Form_LPModule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(571, 364)
        Me.Controls.Add(Me.Text_Summary)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button_Compute)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form_LPModule"
        Me.Text = "LP Module"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Text_Summary.ResumeLayout(False)
        Me.Text_Summary.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents List_NameList As System.Windows.Forms.ListBox
    Friend WithEvents Button_Compute As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents List_LuckPeriod As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents List_YearPeriod As System.Windows.Forms.ListBox
    Friend WithEvents Text_Summary As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Summary As System.Windows.Forms.TextBox
End Class
