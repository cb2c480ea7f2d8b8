<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogclub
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
        Me.Labelmlmoney = New System.Windows.Forms.Label()
        Me.Labeltransfer = New System.Windows.Forms.Label()
        Me.TextBoxmlmoney = New System.Windows.Forms.TextBox()
        Me.TextBoxtransfer = New System.Windows.Forms.TextBox()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(59, 134)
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
        'Labelmlmoney
        '
        Me.Labelmlmoney.AutoSize = True
        Me.Labelmlmoney.Location = New System.Drawing.Point(30, 25)
        Me.Labelmlmoney.Name = "Labelmlmoney"
        Me.Labelmlmoney.Size = New System.Drawing.Size(37, 15)
        Me.Labelmlmoney.TabIndex = 1
        Me.Labelmlmoney.Text = "资金"
        '
        'Labeltransfer
        '
        Me.Labeltransfer.AutoSize = True
        Me.Labeltransfer.Location = New System.Drawing.Point(30, 73)
        Me.Labeltransfer.Name = "Labeltransfer"
        Me.Labeltransfer.Size = New System.Drawing.Size(67, 15)
        Me.Labeltransfer.TabIndex = 2
        Me.Labeltransfer.Text = "转会限额"
        '
        'TextBoxmlmoney
        '
        Me.TextBoxmlmoney.Location = New System.Drawing.Point(125, 22)
        Me.TextBoxmlmoney.Name = "TextBoxmlmoney"
        Me.TextBoxmlmoney.Size = New System.Drawing.Size(90, 25)
        Me.TextBoxmlmoney.TabIndex = 3
        '
        'TextBoxtransfer
        '
        Me.TextBoxtransfer.Location = New System.Drawing.Point(126, 70)
        Me.TextBoxtransfer.Name = "TextBoxtransfer"
        Me.TextBoxtransfer.Size = New System.Drawing.Size(89, 25)
        Me.TextBoxtransfer.TabIndex = 4
        '
        'Dialogclub
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(270, 181)
        Me.Controls.Add(Me.TextBoxtransfer)
        Me.Controls.Add(Me.TextBoxmlmoney)
        Me.Controls.Add(Me.Labeltransfer)
        Me.Controls.Add(Me.Labelmlmoney)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialogclub"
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
    Friend WithEvents Labelmlmoney As System.Windows.Forms.Label
    Friend WithEvents Labeltransfer As System.Windows.Forms.Label
    Friend WithEvents TextBoxmlmoney As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxtransfer As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
