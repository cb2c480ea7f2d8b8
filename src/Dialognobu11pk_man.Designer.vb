<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialognobu11pk_man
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboBoxenemy = New System.Windows.Forms.ComboBox()
        Me.ComboBoxfriends = New System.Windows.Forms.ComboBox()
        Me.ComboBoxhostilenation = New System.Windows.Forms.ComboBox()
        Me.ComboBoxgangupnation = New System.Windows.Forms.ComboBox()
        Me.ComboBoxgotoking = New System.Windows.Forms.ComboBox()
        Me.ComboBoxhostileking = New System.Windows.Forms.ComboBox()
        Me.ComboBoxbelongtocity = New System.Windows.Forms.ComboBox()
        Me.ComboBoxbelongtonation = New System.Windows.Forms.ComboBox()
        Me.ComboBoxwife = New System.Windows.Forms.ComboBox()
        Me.ComboBoxfather = New System.Windows.Forms.ComboBox()
        Me.ComboBoxfosterfather = New System.Windows.Forms.ComboBox()
        Me.ComboBoxbyname = New System.Windows.Forms.ComboBox()
        Me.ComboBoxdipositionman = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(260, 514)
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
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 1)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(472, 507)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PropertyGrid1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(464, 479)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "自身"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PropertyGrid1.Location = New System.Drawing.Point(3, 3)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.Size = New System.Drawing.Size(458, 473)
        Me.PropertyGrid1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ComboBoxenemy)
        Me.TabPage2.Controls.Add(Me.ComboBoxfriends)
        Me.TabPage2.Controls.Add(Me.ComboBoxhostilenation)
        Me.TabPage2.Controls.Add(Me.ComboBoxgangupnation)
        Me.TabPage2.Controls.Add(Me.ComboBoxgotoking)
        Me.TabPage2.Controls.Add(Me.ComboBoxhostileking)
        Me.TabPage2.Controls.Add(Me.ComboBoxbelongtocity)
        Me.TabPage2.Controls.Add(Me.ComboBoxbelongtonation)
        Me.TabPage2.Controls.Add(Me.ComboBoxwife)
        Me.TabPage2.Controls.Add(Me.ComboBoxfather)
        Me.TabPage2.Controls.Add(Me.ComboBoxfosterfather)
        Me.TabPage2.Controls.Add(Me.ComboBoxbyname)
        Me.TabPage2.Controls.Add(Me.ComboBoxdipositionman)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(464, 479)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "所属"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ComboBoxenemy
        '
        Me.ComboBoxenemy.FormattingEnabled = True
        Me.ComboBoxenemy.Location = New System.Drawing.Point(131, 428)
        Me.ComboBoxenemy.MaxDropDownItems = 32
        Me.ComboBoxenemy.Name = "ComboBoxenemy"
        Me.ComboBoxenemy.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxenemy.TabIndex = 25
        '
        'ComboBoxfriends
        '
        Me.ComboBoxfriends.FormattingEnabled = True
        Me.ComboBoxfriends.Location = New System.Drawing.Point(131, 394)
        Me.ComboBoxfriends.MaxDropDownItems = 32
        Me.ComboBoxfriends.Name = "ComboBoxfriends"
        Me.ComboBoxfriends.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxfriends.TabIndex = 24
        '
        'ComboBoxhostilenation
        '
        Me.ComboBoxhostilenation.FormattingEnabled = True
        Me.ComboBoxhostilenation.Location = New System.Drawing.Point(131, 360)
        Me.ComboBoxhostilenation.MaxDropDownItems = 32
        Me.ComboBoxhostilenation.Name = "ComboBoxhostilenation"
        Me.ComboBoxhostilenation.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxhostilenation.TabIndex = 23
        '
        'ComboBoxgangupnation
        '
        Me.ComboBoxgangupnation.FormattingEnabled = True
        Me.ComboBoxgangupnation.Location = New System.Drawing.Point(131, 326)
        Me.ComboBoxgangupnation.MaxDropDownItems = 32
        Me.ComboBoxgangupnation.Name = "ComboBoxgangupnation"
        Me.ComboBoxgangupnation.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxgangupnation.TabIndex = 22
        '
        'ComboBoxgotoking
        '
        Me.ComboBoxgotoking.FormattingEnabled = True
        Me.ComboBoxgotoking.Location = New System.Drawing.Point(131, 292)
        Me.ComboBoxgotoking.MaxDropDownItems = 32
        Me.ComboBoxgotoking.Name = "ComboBoxgotoking"
        Me.ComboBoxgotoking.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxgotoking.TabIndex = 21
        '
        'ComboBoxhostileking
        '
        Me.ComboBoxhostileking.FormattingEnabled = True
        Me.ComboBoxhostileking.Location = New System.Drawing.Point(131, 258)
        Me.ComboBoxhostileking.MaxDropDownItems = 32
        Me.ComboBoxhostileking.Name = "ComboBoxhostileking"
        Me.ComboBoxhostileking.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxhostileking.TabIndex = 20
        '
        'ComboBoxbelongtocity
        '
        Me.ComboBoxbelongtocity.FormattingEnabled = True
        Me.ComboBoxbelongtocity.Location = New System.Drawing.Point(131, 224)
        Me.ComboBoxbelongtocity.MaxDropDownItems = 32
        Me.ComboBoxbelongtocity.Name = "ComboBoxbelongtocity"
        Me.ComboBoxbelongtocity.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxbelongtocity.TabIndex = 19
        '
        'ComboBoxbelongtonation
        '
        Me.ComboBoxbelongtonation.FormattingEnabled = True
        Me.ComboBoxbelongtonation.Location = New System.Drawing.Point(131, 190)
        Me.ComboBoxbelongtonation.MaxDropDownItems = 32
        Me.ComboBoxbelongtonation.Name = "ComboBoxbelongtonation"
        Me.ComboBoxbelongtonation.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxbelongtonation.TabIndex = 18
        '
        'ComboBoxwife
        '
        Me.ComboBoxwife.FormattingEnabled = True
        Me.ComboBoxwife.Location = New System.Drawing.Point(131, 156)
        Me.ComboBoxwife.MaxDropDownItems = 32
        Me.ComboBoxwife.Name = "ComboBoxwife"
        Me.ComboBoxwife.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxwife.TabIndex = 17
        '
        'ComboBoxfather
        '
        Me.ComboBoxfather.FormattingEnabled = True
        Me.ComboBoxfather.Location = New System.Drawing.Point(131, 122)
        Me.ComboBoxfather.MaxDropDownItems = 32
        Me.ComboBoxfather.Name = "ComboBoxfather"
        Me.ComboBoxfather.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxfather.TabIndex = 16
        '
        'ComboBoxfosterfather
        '
        Me.ComboBoxfosterfather.FormattingEnabled = True
        Me.ComboBoxfosterfather.Location = New System.Drawing.Point(131, 88)
        Me.ComboBoxfosterfather.MaxDropDownItems = 32
        Me.ComboBoxfosterfather.Name = "ComboBoxfosterfather"
        Me.ComboBoxfosterfather.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxfosterfather.TabIndex = 15
        '
        'ComboBoxbyname
        '
        Me.ComboBoxbyname.FormattingEnabled = True
        Me.ComboBoxbyname.Location = New System.Drawing.Point(131, 54)
        Me.ComboBoxbyname.MaxDropDownItems = 32
        Me.ComboBoxbyname.Name = "ComboBoxbyname"
        Me.ComboBoxbyname.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxbyname.TabIndex = 14
        '
        'ComboBoxdipositionman
        '
        Me.ComboBoxdipositionman.FormattingEnabled = True
        Me.ComboBoxdipositionman.Location = New System.Drawing.Point(131, 20)
        Me.ComboBoxdipositionman.MaxDropDownItems = 32
        Me.ComboBoxdipositionman.Name = "ComboBoxdipositionman"
        Me.ComboBoxdipositionman.Size = New System.Drawing.Size(280, 23)
        Me.ComboBoxdipositionman.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(27, 431)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 15)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "仇敌"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(27, 397)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 15)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "好友"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(27, 363)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(67, 15)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "敌对势力"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(27, 329)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 15)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "内应势力"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(27, 295)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 15)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "仕官候补"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 261)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 15)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "敌对大名"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(27, 227)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 15)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "所属城"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(27, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "所属势力"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "正配"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(27, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "生父"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "养父"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "异名"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "相性武将"
        '
        'Dialognobu11pk_man
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(471, 561)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialognobu11pk_man"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dialognobu11pk_man"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents PropertyGrid1 As PropertyGrid
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents ComboBoxwife As ComboBox
    Friend WithEvents ComboBoxfather As ComboBox
    Friend WithEvents ComboBoxfosterfather As ComboBox
    Friend WithEvents ComboBoxbyname As ComboBox
    Friend WithEvents ComboBoxdipositionman As ComboBox
    Friend WithEvents ComboBoxenemy As ComboBox
    Friend WithEvents ComboBoxfriends As ComboBox
    Friend WithEvents ComboBoxhostilenation As ComboBox
    Friend WithEvents ComboBoxgangupnation As ComboBox
    Friend WithEvents ComboBoxgotoking As ComboBox
    Friend WithEvents ComboBoxhostileking As ComboBox
    Friend WithEvents ComboBoxbelongtocity As ComboBox
    Friend WithEvents ComboBoxbelongtonation As ComboBox
End Class
