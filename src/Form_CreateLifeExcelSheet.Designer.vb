<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_CreateLifeExcelSheet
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.List_NameList = New System.Windows.Forms.ListBox()
        Me.Button_CreateLifeExcelSheet = New System.Windows.Forms.Button()
        Me.Button_ExitExcelCreateModule = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.List_NameList)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(268, 149)
        Me.GroupBox1.TabIndex = 2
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
        'Button_CreateLifeExcelSheet
        '
        Me.Button_CreateLifeExcelSheet.Location = New System.Drawing.Point(12, 173)
        Me.Button_CreateLifeExcelSheet.Name = "Button_CreateLifeExcelSheet"
        Me.Button_CreateLifeExcelSheet.Size = New System.Drawing.Size(267, 26)
        Me.Button_CreateLifeExcelSheet.TabIndex = 3
        Me.Button_CreateLifeExcelSheet.Text = "Create Excel Sheet"
        Me.Button_CreateLifeExcelSheet.UseVisualStyleBackColor = True
        '
        'Button_ExitExcelCreateModule
        '
        Me.Button_ExitExcelCreateModule.Location = New System.Drawing.Point(14, 208)
        Me.Button_ExitExcelCreateModule.Name = "Button_ExitExcelCreateModule"
        Me.Button_ExitExcelCreateModule.Size = New System.Drawing.Size(265, 24)
        Me.Button_ExitExcelCreateModule.TabIndex = 4
        Me.Button_ExitExcelCreateModule.Text = "Quit"
        Me.Button_ExitExcelCreateModule.UseVisualStyleBackColor = True
        '
        'Form_CreateLifeExcelSheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 245)
        Me.Controls.Add(Me.Button_ExitExcelCreateModule)
        Me.Controls.Add(Me.Button_CreateLifeExcelSheet)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form_CreateLifeExcelSheet"
        Me.Text = "Form2"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents List_NameList As System.Windows.Forms.ListBox
    Friend WithEvents Button_CreateLifeExcelSheet As System.Windows.Forms.Button
    Friend WithEvents Button_ExitExcelCreateModule As System.Windows.Forms.Button
End Class
