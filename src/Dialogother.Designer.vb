<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogother
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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
        Me.Labelmaxnumberofsubstitution = New System.Windows.Forms.Label()
        Me.Labelwholetraining = New System.Windows.Forms.Label()
        Me.Labelsingletraining = New System.Windows.Forms.Label()
        Me.TextBoxmaxnumberofsubstitution = New System.Windows.Forms.TextBox()
        Me.TextBoxwholetraining = New System.Windows.Forms.TextBox()
        Me.TextBoxsingletraining = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(53, 150)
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
        'Labelmaxnumberofsubstitution
        '
        Me.Labelmaxnumberofsubstitution.AutoSize = True
        Me.Labelmaxnumberofsubstitution.Location = New System.Drawing.Point(39, 33)
        Me.Labelmaxnumberofsubstitution.Name = "Labelmaxnumberofsubstitution"
        Me.Labelmaxnumberofsubstitution.Size = New System.Drawing.Size(37, 15)
        Me.Labelmaxnumberofsubstitution.TabIndex = 1
        Me.Labelmaxnumberofsubstitution.Text = "换人"
        '
        'Labelwholetraining
        '
        Me.Labelwholetraining.AutoSize = True
        Me.Labelwholetraining.Location = New System.Drawing.Point(39, 75)
        Me.Labelwholetraining.Name = "Labelwholetraining"
        Me.Labelwholetraining.Size = New System.Drawing.Size(67, 15)
        Me.Labelwholetraining.TabIndex = 2
        Me.Labelwholetraining.Text = "全体训练"
        '
        'Labelsingletraining
        '
        Me.Labelsingletraining.AutoSize = True
        Me.Labelsingletraining.Location = New System.Drawing.Point(39, 117)
        Me.Labelsingletraining.Name = "Labelsingletraining"
        Me.Labelsingletraining.Size = New System.Drawing.Size(67, 15)
        Me.Labelsingletraining.TabIndex = 3
        Me.Labelsingletraining.Text = "单项训练"
        '
        'TextBoxmaxnumberofsubstitution
        '
        Me.TextBoxmaxnumberofsubstitution.Location = New System.Drawing.Point(191, 30)
        Me.TextBoxmaxnumberofsubstitution.Name = "TextBoxmaxnumberofsubstitution"
        Me.TextBoxmaxnumberofsubstitution.Size = New System.Drawing.Size(43, 25)
        Me.TextBoxmaxnumberofsubstitution.TabIndex = 4
        '
        'TextBoxwholetraining
        '
        Me.TextBoxwholetraining.Location = New System.Drawing.Point(191, 69)
        Me.TextBoxwholetraining.Name = "TextBoxwholetraining"
        Me.TextBoxwholetraining.Size = New System.Drawing.Size(43, 25)
        Me.TextBoxwholetraining.TabIndex = 5
        '
        'TextBoxsingletraining
        '
        Me.TextBoxsingletraining.Location = New System.Drawing.Point(191, 108)
        Me.TextBoxsingletraining.Name = "TextBoxsingletraining"
        Me.TextBoxsingletraining.Size = New System.Drawing.Size(43, 25)
        Me.TextBoxsingletraining.TabIndex = 6
        '
        'Dialogother
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(264, 197)
        Me.Controls.Add(Me.TextBoxsingletraining)
        Me.Controls.Add(Me.TextBoxwholetraining)
        Me.Controls.Add(Me.TextBoxmaxnumberofsubstitution)
        Me.Controls.Add(Me.Labelsingletraining)
        Me.Controls.Add(Me.Labelwholetraining)
        Me.Controls.Add(Me.Labelmaxnumberofsubstitution)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialogother"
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
    Friend WithEvents Labelmaxnumberofsubstitution As System.Windows.Forms.Label
    Friend WithEvents Labelwholetraining As System.Windows.Forms.Label
    Friend WithEvents Labelsingletraining As System.Windows.Forms.Label
    Friend WithEvents TextBoxmaxnumberofsubstitution As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxwholetraining As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxsingletraining As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
