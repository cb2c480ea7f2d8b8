<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialognobu11pk_general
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBoxnownation = New System.Windows.Forms.ComboBox
        Me.ComboBoxcontrolnation = New System.Windows.Forms.ComboBox
        Me.ComboBoxchaodination = New System.Windows.Forms.ComboBox
        Me.ComboBoxfodination = New System.Windows.Forms.ComboBox
        Me.ComboBoxjiangjunnation = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBoxnowyear = New System.Windows.Forms.TextBox
        Me.TextBoxnowseason = New System.Windows.Forms.TextBox
        Me.TextBoxchaodiseason = New System.Windows.Forms.TextBox
        Me.TextBoxfodiseason = New System.Windows.Forms.TextBox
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(256, 344)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "当前年份"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "当前季节"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "行动势力"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "玩家势力"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "朝敌势力"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(31, 195)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "朝敌季节"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(31, 230)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "佛敌势力"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(31, 265)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 15)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "佛敌季节"
        '
        'ComboBoxnownation
        '
        Me.ComboBoxnownation.FormattingEnabled = True
        Me.ComboBoxnownation.Location = New System.Drawing.Point(151, 87)
        Me.ComboBoxnownation.MaxDropDownItems = 32
        Me.ComboBoxnownation.Name = "ComboBoxnownation"
        Me.ComboBoxnownation.Size = New System.Drawing.Size(275, 23)
        Me.ComboBoxnownation.TabIndex = 9
        '
        'ComboBoxcontrolnation
        '
        Me.ComboBoxcontrolnation.FormattingEnabled = True
        Me.ComboBoxcontrolnation.Location = New System.Drawing.Point(151, 122)
        Me.ComboBoxcontrolnation.MaxDropDownItems = 32
        Me.ComboBoxcontrolnation.Name = "ComboBoxcontrolnation"
        Me.ComboBoxcontrolnation.Size = New System.Drawing.Size(275, 23)
        Me.ComboBoxcontrolnation.TabIndex = 10
        '
        'ComboBoxchaodination
        '
        Me.ComboBoxchaodination.FormattingEnabled = True
        Me.ComboBoxchaodination.Location = New System.Drawing.Point(151, 157)
        Me.ComboBoxchaodination.MaxDropDownItems = 32
        Me.ComboBoxchaodination.Name = "ComboBoxchaodination"
        Me.ComboBoxchaodination.Size = New System.Drawing.Size(275, 23)
        Me.ComboBoxchaodination.TabIndex = 11
        '
        'ComboBoxfodination
        '
        Me.ComboBoxfodination.FormattingEnabled = True
        Me.ComboBoxfodination.Location = New System.Drawing.Point(151, 227)
        Me.ComboBoxfodination.MaxDropDownItems = 32
        Me.ComboBoxfodination.Name = "ComboBoxfodination"
        Me.ComboBoxfodination.Size = New System.Drawing.Size(275, 23)
        Me.ComboBoxfodination.TabIndex = 12
        '
        'ComboBoxjiangjunnation
        '
        Me.ComboBoxjiangjunnation.FormattingEnabled = True
        Me.ComboBoxjiangjunnation.Location = New System.Drawing.Point(151, 295)
        Me.ComboBoxjiangjunnation.MaxDropDownItems = 32
        Me.ComboBoxjiangjunnation.Name = "ComboBoxjiangjunnation"
        Me.ComboBoxjiangjunnation.Size = New System.Drawing.Size(275, 23)
        Me.ComboBoxjiangjunnation.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(31, 298)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 15)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "可授役职势力"
        '
        'TextBoxnowyear
        '
        Me.TextBoxnowyear.Location = New System.Drawing.Point(150, 17)
        Me.TextBoxnowyear.Name = "TextBoxnowyear"
        Me.TextBoxnowyear.Size = New System.Drawing.Size(276, 25)
        Me.TextBoxnowyear.TabIndex = 15
        '
        'TextBoxnowseason
        '
        Me.TextBoxnowseason.Location = New System.Drawing.Point(150, 52)
        Me.TextBoxnowseason.Name = "TextBoxnowseason"
        Me.TextBoxnowseason.Size = New System.Drawing.Size(276, 25)
        Me.TextBoxnowseason.TabIndex = 16
        '
        'TextBoxchaodiseason
        '
        Me.TextBoxchaodiseason.Location = New System.Drawing.Point(151, 192)
        Me.TextBoxchaodiseason.Name = "TextBoxchaodiseason"
        Me.TextBoxchaodiseason.Size = New System.Drawing.Size(275, 25)
        Me.TextBoxchaodiseason.TabIndex = 17
        '
        'TextBoxfodiseason
        '
        Me.TextBoxfodiseason.Location = New System.Drawing.Point(150, 262)
        Me.TextBoxfodiseason.Name = "TextBoxfodiseason"
        Me.TextBoxfodiseason.Size = New System.Drawing.Size(276, 25)
        Me.TextBoxfodiseason.TabIndex = 18
        '
        'Dialognobu11pk_general
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(467, 391)
        Me.Controls.Add(Me.TextBoxfodiseason)
        Me.Controls.Add(Me.TextBoxchaodiseason)
        Me.Controls.Add(Me.TextBoxnowseason)
        Me.Controls.Add(Me.TextBoxnowyear)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboBoxjiangjunnation)
        Me.Controls.Add(Me.ComboBoxfodination)
        Me.Controls.Add(Me.ComboBoxchaodination)
        Me.Controls.Add(Me.ComboBoxcontrolnation)
        Me.Controls.Add(Me.ComboBoxnownation)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialognobu11pk_general"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dialognobu11pk"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxnownation As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxcontrolnation As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxchaodination As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxfodination As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxjiangjunnation As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBoxnowyear As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxnowseason As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxchaodiseason As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxfodiseason As System.Windows.Forms.TextBox

End Class
