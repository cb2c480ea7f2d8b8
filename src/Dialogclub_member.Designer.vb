<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogclub_member
    Inherits System.Windows.Forms.Form

    'Form重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Labelman = New System.Windows.Forms.Label()
        Me.Labelstate = New System.Windows.Forms.Label()
        Me.Labeltire = New System.Windows.Forms.Label()
        Me.Labelphysicalforce = New System.Windows.Forms.Label()
        Me.Labelcompact = New System.Windows.Forms.Label()
        Me.Labelwage = New System.Windows.Forms.Label()
        Me.ComboBoxman = New System.Windows.Forms.ComboBox()
        Me.TextBoxtire = New System.Windows.Forms.TextBox()
        Me.TextBoxphysicalforce = New System.Windows.Forms.TextBox()
        Me.TextBoxcompact = New System.Windows.Forms.TextBox()
        Me.TextBoxwage = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBoxstate = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(239, 206)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 33)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(4, 3)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 27)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "确定"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(101, 3)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 27)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "取消"
        '
        'Labelman
        '
        Me.Labelman.AutoSize = True
        Me.Labelman.Location = New System.Drawing.Point(27, 25)
        Me.Labelman.Name = "Labelman"
        Me.Labelman.Size = New System.Drawing.Size(37, 15)
        Me.Labelman.TabIndex = 1
        Me.Labelman.Text = "球员"
        '
        'Labelstate
        '
        Me.Labelstate.AutoSize = True
        Me.Labelstate.Location = New System.Drawing.Point(224, 65)
        Me.Labelstate.Name = "Labelstate"
        Me.Labelstate.Size = New System.Drawing.Size(37, 15)
        Me.Labelstate.TabIndex = 2
        Me.Labelstate.Text = "状态"
        '
        'Labeltire
        '
        Me.Labeltire.AutoSize = True
        Me.Labeltire.Location = New System.Drawing.Point(27, 65)
        Me.Labeltire.Name = "Labeltire"
        Me.Labeltire.Size = New System.Drawing.Size(37, 15)
        Me.Labeltire.TabIndex = 3
        Me.Labeltire.Text = "疲劳"
        '
        'Labelphysicalforce
        '
        Me.Labelphysicalforce.AutoSize = True
        Me.Labelphysicalforce.Location = New System.Drawing.Point(27, 108)
        Me.Labelphysicalforce.Name = "Labelphysicalforce"
        Me.Labelphysicalforce.Size = New System.Drawing.Size(37, 15)
        Me.Labelphysicalforce.TabIndex = 4
        Me.Labelphysicalforce.Text = "体能"
        '
        'Labelcompact
        '
        Me.Labelcompact.AutoSize = True
        Me.Labelcompact.Location = New System.Drawing.Point(27, 151)
        Me.Labelcompact.Name = "Labelcompact"
        Me.Labelcompact.Size = New System.Drawing.Size(37, 15)
        Me.Labelcompact.TabIndex = 5
        Me.Labelcompact.Text = "合同"
        '
        'Labelwage
        '
        Me.Labelwage.AutoSize = True
        Me.Labelwage.Location = New System.Drawing.Point(224, 108)
        Me.Labelwage.Name = "Labelwage"
        Me.Labelwage.Size = New System.Drawing.Size(37, 15)
        Me.Labelwage.TabIndex = 6
        Me.Labelwage.Text = "工资"
        '
        'ComboBoxman
        '
        Me.ComboBoxman.FormattingEnabled = True
        Me.ComboBoxman.Location = New System.Drawing.Point(144, 22)
        Me.ComboBoxman.MaxDropDownItems = 20
        Me.ComboBoxman.Name = "ComboBoxman"
        Me.ComboBoxman.Size = New System.Drawing.Size(264, 23)
        Me.ComboBoxman.TabIndex = 7
        '
        'TextBoxtire
        '
        Me.TextBoxtire.Location = New System.Drawing.Point(144, 62)
        Me.TextBoxtire.Name = "TextBoxtire"
        Me.TextBoxtire.Size = New System.Drawing.Size(49, 25)
        Me.TextBoxtire.TabIndex = 9
        '
        'TextBoxphysicalforce
        '
        Me.TextBoxphysicalforce.Location = New System.Drawing.Point(144, 105)
        Me.TextBoxphysicalforce.Name = "TextBoxphysicalforce"
        Me.TextBoxphysicalforce.Size = New System.Drawing.Size(49, 25)
        Me.TextBoxphysicalforce.TabIndex = 10
        '
        'TextBoxcompact
        '
        Me.TextBoxcompact.Location = New System.Drawing.Point(144, 151)
        Me.TextBoxcompact.Name = "TextBoxcompact"
        Me.TextBoxcompact.Size = New System.Drawing.Size(49, 25)
        Me.TextBoxcompact.TabIndex = 11
        '
        'TextBoxwage
        '
        Me.TextBoxwage.Location = New System.Drawing.Point(341, 108)
        Me.TextBoxwage.Name = "TextBoxwage"
        Me.TextBoxwage.Size = New System.Drawing.Size(49, 25)
        Me.TextBoxwage.TabIndex = 12
        '
        'TextBoxstate
        '
        Me.TextBoxstate.Location = New System.Drawing.Point(342, 62)
        Me.TextBoxstate.Name = "TextBoxstate"
        Me.TextBoxstate.Size = New System.Drawing.Size(49, 25)
        Me.TextBoxstate.TabIndex = 13
        '
        'Dialogclub_member
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(450, 253)
        Me.Controls.Add(Me.TextBoxstate)
        Me.Controls.Add(Me.TextBoxwage)
        Me.Controls.Add(Me.TextBoxcompact)
        Me.Controls.Add(Me.TextBoxphysicalforce)
        Me.Controls.Add(Me.TextBoxtire)
        Me.Controls.Add(Me.ComboBoxman)
        Me.Controls.Add(Me.Labelwage)
        Me.Controls.Add(Me.Labelcompact)
        Me.Controls.Add(Me.Labelphysicalforce)
        Me.Controls.Add(Me.Labeltire)
        Me.Controls.Add(Me.Labelstate)
        Me.Controls.Add(Me.Labelman)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialogclub_member"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "pelvoria PES系列ML修改器"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Labelman As System.Windows.Forms.Label
    Friend WithEvents Labelstate As System.Windows.Forms.Label
    Friend WithEvents Labeltire As System.Windows.Forms.Label
    Friend WithEvents Labelphysicalforce As System.Windows.Forms.Label
    Friend WithEvents Labelcompact As System.Windows.Forms.Label
    Friend WithEvents Labelwage As System.Windows.Forms.Label
    Friend WithEvents ComboBoxman As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxtire As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxphysicalforce As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxcompact As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxwage As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TextBoxstate As System.Windows.Forms.TextBox

End Class
