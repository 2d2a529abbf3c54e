<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Main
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
        Me.NameStr = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button_SetasTodayPerson = New System.Windows.Forms.Button
        Me.Button_Today = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.List_Year = New System.Windows.Forms.ListBox
        Me.Button_DeleteName = New System.Windows.Forms.Button
        Me.Button_AddName = New System.Windows.Forms.Button
        Me.List_GenderList = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button_Compute = New System.Windows.Forms.Button
        Me.TOB = New System.Windows.Forms.TextBox
        Me.DOB = New System.Windows.Forms.TextBox
        Me.List_NameList = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Summary = New System.Windows.Forms.TextBox
        Me.Button_LaunchModule_Marriage = New System.Windows.Forms.Button
        Me.Button_Launch_Module_2 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Button_LaunchModule_LP = New System.Windows.Forms.Button
        Me.Button_ComputeListofXDays = New System.Windows.Forms.Button
        Me.Button_PrepareLifeCalendar = New System.Windows.Forms.Button
        Me.NameStr.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'NameStr
        '
        Me.NameStr.Controls.Add(Me.TextBox1)
        Me.NameStr.Controls.Add(Me.Button_SetasTodayPerson)
        Me.NameStr.Controls.Add(Me.Button_Today)
        Me.NameStr.Controls.Add(Me.Label5)
        Me.NameStr.Controls.Add(Me.List_Year)
        Me.NameStr.Controls.Add(Me.Button_DeleteName)
        Me.NameStr.Controls.Add(Me.Button_AddName)
        Me.NameStr.Controls.Add(Me.List_GenderList)
        Me.NameStr.Controls.Add(Me.Label4)
        Me.NameStr.Controls.Add(Me.Button_Compute)
        Me.NameStr.Controls.Add(Me.TOB)
        Me.NameStr.Controls.Add(Me.DOB)
        Me.NameStr.Controls.Add(Me.List_NameList)
        Me.NameStr.Controls.Add(Me.Label3)
        Me.NameStr.Controls.Add(Me.Label2)
        Me.NameStr.Controls.Add(Me.Label1)
        Me.NameStr.Location = New System.Drawing.Point(12, 12)
        Me.NameStr.Name = "NameStr"
        Me.NameStr.Size = New System.Drawing.Size(274, 392)
        Me.NameStr.TabIndex = 0
        Me.NameStr.TabStop = False
        Me.NameStr.Text = "GroupBox1"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(19, 232)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(55, 20)
        Me.TextBox1.TabIndex = 16
        Me.TextBox1.Visible = False
        '
        'Button_SetasTodayPerson
        '
        Me.Button_SetasTodayPerson.Location = New System.Drawing.Point(78, 112)
        Me.Button_SetasTodayPerson.Name = "Button_SetasTodayPerson"
        Me.Button_SetasTodayPerson.Size = New System.Drawing.Size(162, 24)
        Me.Button_SetasTodayPerson.TabIndex = 15
        Me.Button_SetasTodayPerson.Text = "Set as TODAY person"
        Me.Button_SetasTodayPerson.UseVisualStyleBackColor = True
        '
        'Button_Today
        '
        Me.Button_Today.Location = New System.Drawing.Point(152, 352)
        Me.Button_Today.Name = "Button_Today"
        Me.Button_Today.Size = New System.Drawing.Size(116, 25)
        Me.Button_Today.TabIndex = 14
        Me.Button_Today.Text = "Today"
        Me.Button_Today.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(154, 256)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Year to check"
        '
        'List_Year
        '
        Me.List_Year.FormattingEnabled = True
        Me.List_Year.Location = New System.Drawing.Point(157, 272)
        Me.List_Year.Name = "List_Year"
        Me.List_Year.Size = New System.Drawing.Size(99, 56)
        Me.List_Year.TabIndex = 12
        '
        'Button_DeleteName
        '
        Me.Button_DeleteName.Location = New System.Drawing.Point(94, 302)
        Me.Button_DeleteName.Name = "Button_DeleteName"
        Me.Button_DeleteName.Size = New System.Drawing.Size(39, 25)
        Me.Button_DeleteName.TabIndex = 11
        Me.Button_DeleteName.Text = "-"
        Me.Button_DeleteName.UseVisualStyleBackColor = True
        '
        'Button_AddName
        '
        Me.Button_AddName.Location = New System.Drawing.Point(19, 302)
        Me.Button_AddName.Name = "Button_AddName"
        Me.Button_AddName.Size = New System.Drawing.Size(39, 25)
        Me.Button_AddName.TabIndex = 10
        Me.Button_AddName.Text = "+"
        Me.Button_AddName.UseVisualStyleBackColor = True
        '
        'List_GenderList
        '
        Me.List_GenderList.FormattingEnabled = True
        Me.List_GenderList.Items.AddRange(New Object() {"Male", "Female"})
        Me.List_GenderList.Location = New System.Drawing.Point(158, 200)
        Me.List_GenderList.Name = "List_GenderList"
        Me.List_GenderList.Size = New System.Drawing.Size(99, 30)
        Me.List_GenderList.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 204)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Gender"
        '
        'Button_Compute
        '
        Me.Button_Compute.Location = New System.Drawing.Point(16, 352)
        Me.Button_Compute.Name = "Button_Compute"
        Me.Button_Compute.Size = New System.Drawing.Size(116, 25)
        Me.Button_Compute.TabIndex = 6
        Me.Button_Compute.Text = "Compute"
        Me.Button_Compute.UseVisualStyleBackColor = True
        '
        'TOB
        '
        Me.TOB.Location = New System.Drawing.Point(158, 174)
        Me.TOB.Name = "TOB"
        Me.TOB.Size = New System.Drawing.Size(99, 20)
        Me.TOB.TabIndex = 5
        '
        'DOB
        '
        Me.DOB.Location = New System.Drawing.Point(158, 149)
        Me.DOB.Name = "DOB"
        Me.DOB.Size = New System.Drawing.Size(99, 20)
        Me.DOB.TabIndex = 4
        '
        'List_NameList
        '
        Me.List_NameList.FormattingEnabled = True
        Me.List_NameList.Location = New System.Drawing.Point(65, 24)
        Me.List_NameList.Name = "List_NameList"
        Me.List_NameList.Size = New System.Drawing.Size(191, 82)
        Me.List_NameList.Sorted = True
        Me.List_NameList.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 179)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Time of Birth (hhmm)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Date of Birth (mm/dd/yyyy)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Summary)
        Me.GroupBox2.Location = New System.Drawing.Point(301, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(364, 392)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'Summary
        '
        Me.Summary.Location = New System.Drawing.Point(13, 19)
        Me.Summary.Multiline = True
        Me.Summary.Name = "Summary"
        Me.Summary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Summary.Size = New System.Drawing.Size(345, 309)
        Me.Summary.TabIndex = 0
        '
        'Button_LaunchModule_Marriage
        '
        Me.Button_LaunchModule_Marriage.Location = New System.Drawing.Point(12, 410)
        Me.Button_LaunchModule_Marriage.Name = "Button_LaunchModule_Marriage"
        Me.Button_LaunchModule_Marriage.Size = New System.Drawing.Size(274, 29)
        Me.Button_LaunchModule_Marriage.TabIndex = 2
        Me.Button_LaunchModule_Marriage.Text = "Marriage Module"
        Me.Button_LaunchModule_Marriage.UseVisualStyleBackColor = True
        '
        'Button_Launch_Module_2
        '
        Me.Button_Launch_Module_2.Location = New System.Drawing.Point(12, 445)
        Me.Button_Launch_Module_2.Name = "Button_Launch_Module_2"
        Me.Button_Launch_Module_2.Size = New System.Drawing.Size(274, 29)
        Me.Button_Launch_Module_2.TabIndex = 3
        Me.Button_Launch_Module_2.Text = "Launch Module 2 (P)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button_Launch_Module_2.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button_LaunchModule_LP
        '
        Me.Button_LaunchModule_LP.Location = New System.Drawing.Point(12, 483)
        Me.Button_LaunchModule_LP.Name = "Button_LaunchModule_LP"
        Me.Button_LaunchModule_LP.Size = New System.Drawing.Size(274, 29)
        Me.Button_LaunchModule_LP.TabIndex = 4
        Me.Button_LaunchModule_LP.Text = "LP Module"
        Me.Button_LaunchModule_LP.UseVisualStyleBackColor = True
        '
        'Button_ComputeListofXDays
        '
        Me.Button_ComputeListofXDays.Location = New System.Drawing.Point(301, 410)
        Me.Button_ComputeListofXDays.Name = "Button_ComputeListofXDays"
        Me.Button_ComputeListofXDays.Size = New System.Drawing.Size(274, 29)
        Me.Button_ComputeListofXDays.TabIndex = 5
        Me.Button_ComputeListofXDays.Text = "Element X Module"
        Me.Button_ComputeListofXDays.UseVisualStyleBackColor = True
        '
        'Button_PrepareLifeCalendar
        '
        Me.Button_PrepareLifeCalendar.Location = New System.Drawing.Point(301, 445)
        Me.Button_PrepareLifeCalendar.Name = "Button_PrepareLifeCalendar"
        Me.Button_PrepareLifeCalendar.Size = New System.Drawing.Size(274, 29)
        Me.Button_PrepareLifeCalendar.TabIndex = 6
        Me.Button_PrepareLifeCalendar.Text = "Prepare Life Calendar"
        Me.Button_PrepareLifeCalendar.UseVisualStyleBackColor = True
        '
        'Form_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 674)
        Me.Controls.Add(Me.Button_PrepareLifeCalendar)
        Me.Controls.Add(Me.Button_ComputeListofXDays)
        Me.Controls.Add(Me.Button_LaunchModule_LP)
        Me.Controls.Add(Me.Button_Launch_Module_2)
        Me.Controls.Add(Me.Button_LaunchModule_Marriage)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.NameStr)
        Me.Name = "Form_Main"
        Me.Text = "Form2"
        Me.NameStr.ResumeLayout(False)
        Me.NameStr.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NameStr As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button_Compute As System.Windows.Forms.Button
    Friend WithEvents TOB As System.Windows.Forms.TextBox
    Friend WithEvents DOB As System.Windows.Forms.TextBox
    Friend WithEvents List_NameList As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents List_GenderList As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Summary As System.Windows.Forms.TextBox
    Friend WithEvents Button_LaunchModule_Marriage As System.Windows.Forms.Button
    Friend WithEvents Button_Launch_Module_2 As System.Windows.Forms.Button
    Friend WithEvents Button_AddName As System.Windows.Forms.Button
    Friend WithEvents Button_DeleteName As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents List_Year As System.Windows.Forms.ListBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button_Today As System.Windows.Forms.Button
    Friend WithEvents Button_LaunchModule_LP As System.Windows.Forms.Button
    Friend WithEvents Button_SetasTodayPerson As System.Windows.Forms.Button
    Friend WithEvents Button_ComputeListofXDays As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_PrepareLifeCalendar As System.Windows.Forms.Button
End Class
