<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_FrameFinder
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListBox_FrameType = New System.Windows.Forms.ListBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button_CopytoClipboard = New System.Windows.Forms.Button()
        Me.TextBox_Summary = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.DeityFilter_Close = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Opening = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Harvest = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Success = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Danger = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Destruction = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Initiate = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Stability = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Balance = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Full = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Removal = New System.Windows.Forms.CheckBox()
        Me.DeityFilter_Establishment = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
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
        Me.List_NameList.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.List_NameList.Size = New System.Drawing.Size(250, 121)
        Me.List_NameList.TabIndex = 14
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ListBox_FrameType)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 167)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(120, 122)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Step 2: Select the Frame"
        '
        'ListBox_FrameType
        '
        Me.ListBox_FrameType.FormattingEnabled = True
        Me.ListBox_FrameType.Location = New System.Drawing.Point(9, 30)
        Me.ListBox_FrameType.Name = "ListBox_FrameType"
        Me.ListBox_FrameType.Size = New System.Drawing.Size(105, 82)
        Me.ListBox_FrameType.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.Button_CopytoClipboard)
        Me.GroupBox8.Controls.Add(Me.TextBox_Summary)
        Me.GroupBox8.Location = New System.Drawing.Point(353, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(211, 277)
        Me.GroupBox8.TabIndex = 6
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Results"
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
        Me.Button_CopytoClipboard.Location = New System.Drawing.Point(13, 239)
        Me.Button_CopytoClipboard.Name = "Button_CopytoClipboard"
        Me.Button_CopytoClipboard.Size = New System.Drawing.Size(179, 26)
        Me.Button_CopytoClipboard.TabIndex = 5
        Me.Button_CopytoClipboard.Text = "Copy above to ClipBoard"
        Me.Button_CopytoClipboard.UseVisualStyleBackColor = True
        '
        'TextBox_Summary
        '
        Me.TextBox_Summary.Location = New System.Drawing.Point(11, 33)
        Me.TextBox_Summary.Multiline = True
        Me.TextBox_Summary.Name = "TextBox_Summary"
        Me.TextBox_Summary.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_Summary.Size = New System.Drawing.Size(194, 200)
        Me.TextBox_Summary.TabIndex = 3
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
        Me.GroupBox5.Location = New System.Drawing.Point(138, 167)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(209, 158)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Step4 : Select the Deity Type"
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
        'Form_FrameFinder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 469)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form_FrameFinder"
        Me.Text = "Frame Finder"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents List_NameList As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox_FrameType As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button_CopytoClipboard As System.Windows.Forms.Button
    Friend WithEvents TextBox_Summary As System.Windows.Forms.TextBox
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
End Class
