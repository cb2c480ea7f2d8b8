<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialognobu11pk_nation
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
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.OK_Button = New System.Windows.Forms.Button()
    Me.Cancel_Button = New System.Windows.Forms.Button()
    Me.TabControl1 = New System.Windows.Forms.TabControl()
    Me.TabPage1 = New System.Windows.Forms.TabPage()
    Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid()
    Me.TabPage2 = New System.Windows.Forms.TabPage()
    Me.ComboBoxmaincity = New System.Windows.Forms.ComboBox()
    Me.ComboBoxtogetheraim = New System.Windows.Forms.ComboBox()
    Me.ComboBoxtogethermaster = New System.Windows.Forms.ComboBox()
    Me.ComboBoxbelongtonation = New System.Windows.Forms.ComboBox()
    Me.ComboBoxhost = New System.Windows.Forms.ComboBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TabPage3 = New System.Windows.Forms.TabPage()
    Me.Buttonmarrige = New System.Windows.Forms.Button()
    Me.Buttonleague = New System.Windows.Forms.Button()
    Me.Buttonamity = New System.Windows.Forms.Button()
    Me.TextBoxmarriage = New System.Windows.Forms.TextBox()
    Me.TextBoxleague = New System.Windows.Forms.TextBox()
    Me.TextBoxamity = New System.Windows.Forms.TextBox()
    Me.ListView1 = New System.Windows.Forms.ListView()
    Me.TableLayoutPanel1.SuspendLayout()
    Me.TabControl1.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    Me.TabPage2.SuspendLayout()
    Me.TabPage3.SuspendLayout()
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
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(548, 464)
    Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 26)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'OK_Button
    '
    Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.OK_Button.Location = New System.Drawing.Point(3, 2)
    Me.OK_Button.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.OK_Button.Name = "OK_Button"
    Me.OK_Button.Size = New System.Drawing.Size(67, 22)
    Me.OK_Button.TabIndex = 0
    Me.OK_Button.Text = "确定"
    '
    'Cancel_Button
    '
    Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Cancel_Button.Location = New System.Drawing.Point(76, 2)
    Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.Cancel_Button.Name = "Cancel_Button"
    Me.Cancel_Button.Size = New System.Drawing.Size(67, 22)
    Me.Cancel_Button.TabIndex = 1
    Me.Cancel_Button.Text = "取消"
    '
    'TabControl1
    '
    Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TabControl1.Controls.Add(Me.TabPage1)
    Me.TabControl1.Controls.Add(Me.TabPage2)
    Me.TabControl1.Controls.Add(Me.TabPage3)
    Me.TabControl1.Location = New System.Drawing.Point(0, 2)
    Me.TabControl1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(707, 457)
    Me.TabControl1.TabIndex = 1
    '
    'TabPage1
    '
    Me.TabPage1.Controls.Add(Me.PropertyGrid1)
    Me.TabPage1.Location = New System.Drawing.Point(4, 21)
    Me.TabPage1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.TabPage1.Size = New System.Drawing.Size(699, 432)
    Me.TabPage1.TabIndex = 0
    Me.TabPage1.Text = "自身"
    Me.TabPage1.UseVisualStyleBackColor = True
    '
    'PropertyGrid1
    '
    Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.PropertyGrid1.Location = New System.Drawing.Point(2, 2)
    Me.PropertyGrid1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.PropertyGrid1.Name = "PropertyGrid1"
    Me.PropertyGrid1.Size = New System.Drawing.Size(695, 428)
    Me.PropertyGrid1.TabIndex = 0
    '
    'TabPage2
    '
    Me.TabPage2.Controls.Add(Me.ComboBoxmaincity)
    Me.TabPage2.Controls.Add(Me.ComboBoxtogetheraim)
    Me.TabPage2.Controls.Add(Me.ComboBoxtogethermaster)
    Me.TabPage2.Controls.Add(Me.ComboBoxbelongtonation)
    Me.TabPage2.Controls.Add(Me.ComboBoxhost)
    Me.TabPage2.Controls.Add(Me.Label5)
    Me.TabPage2.Controls.Add(Me.Label4)
    Me.TabPage2.Controls.Add(Me.Label3)
    Me.TabPage2.Controls.Add(Me.Label2)
    Me.TabPage2.Controls.Add(Me.Label1)
    Me.TabPage2.Location = New System.Drawing.Point(4, 21)
    Me.TabPage2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.TabPage2.Size = New System.Drawing.Size(699, 432)
    Me.TabPage2.TabIndex = 1
    Me.TabPage2.Text = "所属"
    Me.TabPage2.UseVisualStyleBackColor = True
    '
    'ComboBoxmaincity
    '
    Me.ComboBoxmaincity.FormattingEnabled = True
    Me.ComboBoxmaincity.Location = New System.Drawing.Point(118, 146)
    Me.ComboBoxmaincity.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.ComboBoxmaincity.MaxDropDownItems = 32
    Me.ComboBoxmaincity.Name = "ComboBoxmaincity"
    Me.ComboBoxmaincity.Size = New System.Drawing.Size(234, 20)
    Me.ComboBoxmaincity.TabIndex = 9
    '
    'ComboBoxtogetheraim
    '
    Me.ComboBoxtogetheraim.FormattingEnabled = True
    Me.ComboBoxtogetheraim.Location = New System.Drawing.Point(118, 113)
    Me.ComboBoxtogetheraim.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.ComboBoxtogetheraim.MaxDropDownItems = 32
    Me.ComboBoxtogetheraim.Name = "ComboBoxtogetheraim"
    Me.ComboBoxtogetheraim.Size = New System.Drawing.Size(234, 20)
    Me.ComboBoxtogetheraim.TabIndex = 8
    '
    'ComboBoxtogethermaster
    '
    Me.ComboBoxtogethermaster.FormattingEnabled = True
    Me.ComboBoxtogethermaster.Location = New System.Drawing.Point(118, 80)
    Me.ComboBoxtogethermaster.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.ComboBoxtogethermaster.MaxDropDownItems = 32
    Me.ComboBoxtogethermaster.Name = "ComboBoxtogethermaster"
    Me.ComboBoxtogethermaster.Size = New System.Drawing.Size(234, 20)
    Me.ComboBoxtogethermaster.TabIndex = 7
    '
    'ComboBoxbelongtonation
    '
    Me.ComboBoxbelongtonation.FormattingEnabled = True
    Me.ComboBoxbelongtonation.Location = New System.Drawing.Point(118, 47)
    Me.ComboBoxbelongtonation.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.ComboBoxbelongtonation.MaxDropDownItems = 32
    Me.ComboBoxbelongtonation.Name = "ComboBoxbelongtonation"
    Me.ComboBoxbelongtonation.Size = New System.Drawing.Size(234, 20)
    Me.ComboBoxbelongtonation.TabIndex = 6
    '
    'ComboBoxhost
    '
    Me.ComboBoxhost.FormattingEnabled = True
    Me.ComboBoxhost.Location = New System.Drawing.Point(118, 14)
    Me.ComboBoxhost.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.ComboBoxhost.MaxDropDownItems = 32
    Me.ComboBoxhost.Name = "ComboBoxhost"
    Me.ComboBoxhost.Size = New System.Drawing.Size(234, 20)
    Me.ComboBoxhost.TabIndex = 5
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(30, 148)
    Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(41, 12)
    Me.Label5.TabIndex = 4
    Me.Label5.Text = "步武城"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(30, 115)
    Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(53, 12)
    Me.Label4.TabIndex = 3
    Me.Label4.Text = "共斗目标"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(30, 82)
    Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(53, 12)
    Me.Label3.TabIndex = 2
    Me.Label3.Text = "共斗盟主"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(30, 50)
    Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(53, 12)
    Me.Label2.TabIndex = 1
    Me.Label2.Text = "支配势力"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(30, 17)
    Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(29, 12)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "大名"
    '
    'TabPage3
    '
    Me.TabPage3.Controls.Add(Me.Buttonmarrige)
    Me.TabPage3.Controls.Add(Me.Buttonleague)
    Me.TabPage3.Controls.Add(Me.Buttonamity)
    Me.TabPage3.Controls.Add(Me.TextBoxmarriage)
    Me.TabPage3.Controls.Add(Me.TextBoxleague)
    Me.TabPage3.Controls.Add(Me.TextBoxamity)
    Me.TabPage3.Controls.Add(Me.ListView1)
    Me.TabPage3.Location = New System.Drawing.Point(4, 21)
    Me.TabPage3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.TabPage3.Name = "TabPage3"
    Me.TabPage3.Size = New System.Drawing.Size(699, 432)
    Me.TabPage3.TabIndex = 2
    Me.TabPage3.Text = "外交"
    Me.TabPage3.UseVisualStyleBackColor = True
    '
    'Buttonmarrige
    '
    Me.Buttonmarrige.Location = New System.Drawing.Point(25, 220)
    Me.Buttonmarrige.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.Buttonmarrige.Name = "Buttonmarrige"
    Me.Buttonmarrige.Size = New System.Drawing.Size(65, 62)
    Me.Buttonmarrige.TabIndex = 6
    Me.Buttonmarrige.Text = "婚姻关系" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "修改，可" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "以肯定无" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "婚姻32"
    Me.Buttonmarrige.UseVisualStyleBackColor = True
    '
    'Buttonleague
    '
    Me.Buttonleague.Location = New System.Drawing.Point(22, 134)
    Me.Buttonleague.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.Buttonleague.Name = "Buttonleague"
    Me.Buttonleague.Size = New System.Drawing.Size(65, 57)
    Me.Buttonleague.TabIndex = 5
    Me.Buttonleague.Text = "同盟期间" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "修改" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0-255" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "有循环"
    Me.Buttonleague.UseVisualStyleBackColor = True
    '
    'Buttonamity
    '
    Me.Buttonamity.Location = New System.Drawing.Point(23, 47)
    Me.Buttonamity.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.Buttonamity.Name = "Buttonamity"
    Me.Buttonamity.Size = New System.Drawing.Size(65, 57)
    Me.Buttonamity.TabIndex = 4
    Me.Buttonamity.Text = "对本家友好度修改" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0-100"
    Me.Buttonamity.UseVisualStyleBackColor = True
    '
    'TextBoxmarriage
    '
    Me.TextBoxmarriage.Location = New System.Drawing.Point(23, 195)
    Me.TextBoxmarriage.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.TextBoxmarriage.Name = "TextBoxmarriage"
    Me.TextBoxmarriage.Size = New System.Drawing.Size(68, 21)
    Me.TextBoxmarriage.TabIndex = 3
    '
    'TextBoxleague
    '
    Me.TextBoxleague.Location = New System.Drawing.Point(22, 109)
    Me.TextBoxleague.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.TextBoxleague.Name = "TextBoxleague"
    Me.TextBoxleague.Size = New System.Drawing.Size(68, 21)
    Me.TextBoxleague.TabIndex = 2
    '
    'TextBoxamity
    '
    Me.TextBoxamity.Location = New System.Drawing.Point(22, 22)
    Me.TextBoxamity.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.TextBoxamity.Name = "TextBoxamity"
    Me.TextBoxamity.Size = New System.Drawing.Size(68, 21)
    Me.TextBoxamity.TabIndex = 1
    '
    'ListView1
    '
    Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ListView1.FullRowSelect = True
    Me.ListView1.GridLines = True
    Me.ListView1.Location = New System.Drawing.Point(108, 2)
    Me.ListView1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
    Me.ListView1.Name = "ListView1"
    Me.ListView1.Size = New System.Drawing.Size(592, 430)
    Me.ListView1.TabIndex = 0
    Me.ListView1.UseCompatibleStateImageBehavior = False
    Me.ListView1.View = System.Windows.Forms.View.Details
    '
    'Dialognobu11pk_nation
    '
    Me.AcceptButton = Me.OK_Button
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.Cancel_Button
    Me.ClientSize = New System.Drawing.Size(706, 502)
    Me.Controls.Add(Me.TabControl1)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Dialognobu11pk_nation"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Dialognobu11pk_nation"
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.TabControl1.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    Me.TabPage2.ResumeLayout(False)
    Me.TabPage2.PerformLayout()
    Me.TabPage3.ResumeLayout(False)
    Me.TabPage3.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents OK_Button As System.Windows.Forms.Button
  Friend WithEvents Cancel_Button As System.Windows.Forms.Button
  Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
  Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
  Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
  Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
  Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents ComboBoxhost As System.Windows.Forms.ComboBox
  Friend WithEvents ComboBoxtogethermaster As System.Windows.Forms.ComboBox
  Friend WithEvents ComboBoxbelongtonation As System.Windows.Forms.ComboBox
  Friend WithEvents ComboBoxmaincity As System.Windows.Forms.ComboBox
  Friend WithEvents ComboBoxtogetheraim As System.Windows.Forms.ComboBox
  Friend WithEvents ListView1 As System.Windows.Forms.ListView
  Friend WithEvents Buttonamity As System.Windows.Forms.Button
  Friend WithEvents TextBoxmarriage As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxleague As System.Windows.Forms.TextBox
  Friend WithEvents TextBoxamity As System.Windows.Forms.TextBox
  Friend WithEvents Buttonmarrige As System.Windows.Forms.Button
  Friend WithEvents Buttonleague As System.Windows.Forms.Button

End Class
