Partial Class Dialogpesman
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.TextBoxman = New System.Windows.Forms.TextBox
        Me.TextBoxattack = New System.Windows.Forms.TextBox
        Me.TextBoxdefence = New System.Windows.Forms.TextBox
        Me.TextBoxbalance = New System.Windows.Forms.TextBox
        Me.TextBoxaggression = New System.Windows.Forms.TextBox
        Me.TextBoxtechnique = New System.Windows.Forms.TextBox
        Me.TextBoxteam_work_ability = New System.Windows.Forms.TextBox
        Me.TextBoxjump = New System.Windows.Forms.TextBox
        Me.TextBoxheader = New System.Windows.Forms.TextBox
        Me.TextBoxcurling = New System.Windows.Forms.TextBox
        Me.TextBoxfree_kick_accuracy = New System.Windows.Forms.TextBox
        Me.TextBoxshot_technique = New System.Windows.Forms.TextBox
        Me.TextBoxshot_power = New System.Windows.Forms.TextBox
        Me.TextBoxshot_accuracy = New System.Windows.Forms.TextBox
        Me.TextBoxlong_pass_speed = New System.Windows.Forms.TextBox
        Me.TextBoxlong_pass_accuracy = New System.Windows.Forms.TextBox
        Me.TextBoxshort_pass_speed = New System.Windows.Forms.TextBox
        Me.TextBoxshort_pass_accuracy = New System.Windows.Forms.TextBox
        Me.TextBoxdribble_speed = New System.Windows.Forms.TextBox
        Me.TextBoxdribble_accuracy = New System.Windows.Forms.TextBox
        Me.TextBoxagility = New System.Windows.Forms.TextBox
        Me.TextBoxresponse = New System.Windows.Forms.TextBox
        Me.TextBoxacceleration = New System.Windows.Forms.TextBox
        Me.TextBoxtopspeed = New System.Windows.Forms.TextBox
        Me.TextBoxstamina = New System.Windows.Forms.TextBox
        Me.TextBoxage = New System.Windows.Forms.TextBox
        Me.TextBoxheight = New System.Windows.Forms.TextBox
        Me.TextBoxgrow = New System.Windows.Forms.TextBox
        Me.TextBoxgoal_keeping_skill = New System.Windows.Forms.TextBox
        Me.TextBoxmentality = New System.Windows.Forms.TextBox
        Me.ComboBoxcountry = New System.Windows.Forms.ComboBox
        Me.ButtonML127 = New System.Windows.Forms.Button
        Me.CheckedListBoxposition = New System.Windows.Forms.CheckedListBox
        Me.ContextMenuStripposition = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.全部选择ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.全部取消ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckedListBoxspecialability = New System.Windows.Forms.CheckedListBox
        Me.ContextMenuStripspecialability = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.全部选择ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.全部取消ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBoxbackname = New System.Windows.Forms.TextBox
        Me.ComboBoxfitness = New System.Windows.Forms.ComboBox
        Me.ContextMenuStripposition.SuspendLayout()
        Me.ContextMenuStripspecialability.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(446, 622)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "确定"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(519, 622)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "取消"
        '
        'TextBoxman
        '
        Me.TextBoxman.Location = New System.Drawing.Point(137, 24)
        Me.TextBoxman.Name = "TextBoxman"
        Me.TextBoxman.Size = New System.Drawing.Size(190, 21)
        Me.TextBoxman.TabIndex = 36
        '
        'TextBoxattack
        '
        Me.TextBoxattack.Location = New System.Drawing.Point(33, 71)
        Me.TextBoxattack.Name = "TextBoxattack"
        Me.TextBoxattack.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxattack.TabIndex = 37
        '
        'TextBoxdefence
        '
        Me.TextBoxdefence.Location = New System.Drawing.Point(33, 110)
        Me.TextBoxdefence.Name = "TextBoxdefence"
        Me.TextBoxdefence.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxdefence.TabIndex = 38
        '
        'TextBoxbalance
        '
        Me.TextBoxbalance.Location = New System.Drawing.Point(33, 150)
        Me.TextBoxbalance.Name = "TextBoxbalance"
        Me.TextBoxbalance.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxbalance.TabIndex = 39
        '
        'TextBoxaggression
        '
        Me.TextBoxaggression.Location = New System.Drawing.Point(137, 423)
        Me.TextBoxaggression.Name = "TextBoxaggression"
        Me.TextBoxaggression.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxaggression.TabIndex = 40
        '
        'TextBoxtechnique
        '
        Me.TextBoxtechnique.Location = New System.Drawing.Point(137, 384)
        Me.TextBoxtechnique.Name = "TextBoxtechnique"
        Me.TextBoxtechnique.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxtechnique.TabIndex = 41
        '
        'TextBoxteam_work_ability
        '
        Me.TextBoxteam_work_ability.Location = New System.Drawing.Point(137, 345)
        Me.TextBoxteam_work_ability.Name = "TextBoxteam_work_ability"
        Me.TextBoxteam_work_ability.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxteam_work_ability.TabIndex = 42
        '
        'TextBoxjump
        '
        Me.TextBoxjump.Location = New System.Drawing.Point(137, 306)
        Me.TextBoxjump.Name = "TextBoxjump"
        Me.TextBoxjump.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxjump.TabIndex = 43
        '
        'TextBoxheader
        '
        Me.TextBoxheader.Location = New System.Drawing.Point(137, 267)
        Me.TextBoxheader.Name = "TextBoxheader"
        Me.TextBoxheader.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxheader.TabIndex = 44
        '
        'TextBoxcurling
        '
        Me.TextBoxcurling.Location = New System.Drawing.Point(137, 228)
        Me.TextBoxcurling.Name = "TextBoxcurling"
        Me.TextBoxcurling.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxcurling.TabIndex = 45
        '
        'TextBoxfree_kick_accuracy
        '
        Me.TextBoxfree_kick_accuracy.Location = New System.Drawing.Point(137, 189)
        Me.TextBoxfree_kick_accuracy.Name = "TextBoxfree_kick_accuracy"
        Me.TextBoxfree_kick_accuracy.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxfree_kick_accuracy.TabIndex = 46
        '
        'TextBoxshot_technique
        '
        Me.TextBoxshot_technique.Location = New System.Drawing.Point(137, 150)
        Me.TextBoxshot_technique.Name = "TextBoxshot_technique"
        Me.TextBoxshot_technique.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxshot_technique.TabIndex = 47
        '
        'TextBoxshot_power
        '
        Me.TextBoxshot_power.Location = New System.Drawing.Point(137, 110)
        Me.TextBoxshot_power.Name = "TextBoxshot_power"
        Me.TextBoxshot_power.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxshot_power.TabIndex = 48
        '
        'TextBoxshot_accuracy
        '
        Me.TextBoxshot_accuracy.Location = New System.Drawing.Point(137, 71)
        Me.TextBoxshot_accuracy.Name = "TextBoxshot_accuracy"
        Me.TextBoxshot_accuracy.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxshot_accuracy.TabIndex = 49
        '
        'TextBoxlong_pass_speed
        '
        Me.TextBoxlong_pass_speed.Location = New System.Drawing.Point(33, 585)
        Me.TextBoxlong_pass_speed.Name = "TextBoxlong_pass_speed"
        Me.TextBoxlong_pass_speed.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxlong_pass_speed.TabIndex = 50
        '
        'TextBoxlong_pass_accuracy
        '
        Me.TextBoxlong_pass_accuracy.Location = New System.Drawing.Point(33, 546)
        Me.TextBoxlong_pass_accuracy.Name = "TextBoxlong_pass_accuracy"
        Me.TextBoxlong_pass_accuracy.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxlong_pass_accuracy.TabIndex = 51
        '
        'TextBoxshort_pass_speed
        '
        Me.TextBoxshort_pass_speed.Location = New System.Drawing.Point(33, 504)
        Me.TextBoxshort_pass_speed.Name = "TextBoxshort_pass_speed"
        Me.TextBoxshort_pass_speed.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxshort_pass_speed.TabIndex = 52
        '
        'TextBoxshort_pass_accuracy
        '
        Me.TextBoxshort_pass_accuracy.Location = New System.Drawing.Point(33, 462)
        Me.TextBoxshort_pass_accuracy.Name = "TextBoxshort_pass_accuracy"
        Me.TextBoxshort_pass_accuracy.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxshort_pass_accuracy.TabIndex = 53
        '
        'TextBoxdribble_speed
        '
        Me.TextBoxdribble_speed.Location = New System.Drawing.Point(33, 423)
        Me.TextBoxdribble_speed.Name = "TextBoxdribble_speed"
        Me.TextBoxdribble_speed.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxdribble_speed.TabIndex = 54
        '
        'TextBoxdribble_accuracy
        '
        Me.TextBoxdribble_accuracy.Location = New System.Drawing.Point(33, 384)
        Me.TextBoxdribble_accuracy.Name = "TextBoxdribble_accuracy"
        Me.TextBoxdribble_accuracy.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxdribble_accuracy.TabIndex = 55
        '
        'TextBoxagility
        '
        Me.TextBoxagility.Location = New System.Drawing.Point(33, 345)
        Me.TextBoxagility.Name = "TextBoxagility"
        Me.TextBoxagility.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxagility.TabIndex = 56
        '
        'TextBoxresponse
        '
        Me.TextBoxresponse.Location = New System.Drawing.Point(33, 306)
        Me.TextBoxresponse.Name = "TextBoxresponse"
        Me.TextBoxresponse.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxresponse.TabIndex = 57
        '
        'TextBoxacceleration
        '
        Me.TextBoxacceleration.Location = New System.Drawing.Point(33, 267)
        Me.TextBoxacceleration.Name = "TextBoxacceleration"
        Me.TextBoxacceleration.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxacceleration.TabIndex = 58
        '
        'TextBoxtopspeed
        '
        Me.TextBoxtopspeed.Location = New System.Drawing.Point(33, 228)
        Me.TextBoxtopspeed.Name = "TextBoxtopspeed"
        Me.TextBoxtopspeed.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxtopspeed.TabIndex = 59
        '
        'TextBoxstamina
        '
        Me.TextBoxstamina.Location = New System.Drawing.Point(33, 189)
        Me.TextBoxstamina.Name = "TextBoxstamina"
        Me.TextBoxstamina.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxstamina.TabIndex = 60
        '
        'TextBoxage
        '
        Me.TextBoxage.Location = New System.Drawing.Point(137, 585)
        Me.TextBoxage.Name = "TextBoxage"
        Me.TextBoxage.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxage.TabIndex = 61
        '
        'TextBoxheight
        '
        Me.TextBoxheight.Location = New System.Drawing.Point(137, 546)
        Me.TextBoxheight.Name = "TextBoxheight"
        Me.TextBoxheight.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxheight.TabIndex = 63
        '
        'TextBoxgrow
        '
        Me.TextBoxgrow.Location = New System.Drawing.Point(244, 71)
        Me.TextBoxgrow.Name = "TextBoxgrow"
        Me.TextBoxgrow.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxgrow.TabIndex = 64
        '
        'TextBoxgoal_keeping_skill
        '
        Me.TextBoxgoal_keeping_skill.Location = New System.Drawing.Point(137, 504)
        Me.TextBoxgoal_keeping_skill.Name = "TextBoxgoal_keeping_skill"
        Me.TextBoxgoal_keeping_skill.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxgoal_keeping_skill.TabIndex = 69
        '
        'TextBoxmentality
        '
        Me.TextBoxmentality.Location = New System.Drawing.Point(137, 462)
        Me.TextBoxmentality.Name = "TextBoxmentality"
        Me.TextBoxmentality.Size = New System.Drawing.Size(35, 21)
        Me.TextBoxmentality.TabIndex = 70
        '
        'ComboBoxcountry
        '
        Me.ComboBoxcountry.FormattingEnabled = True
        Me.ComboBoxcountry.Location = New System.Drawing.Point(431, 54)
        Me.ComboBoxcountry.MaxDropDownItems = 30
        Me.ComboBoxcountry.Name = "ComboBoxcountry"
        Me.ComboBoxcountry.Size = New System.Drawing.Size(137, 20)
        Me.ComboBoxcountry.TabIndex = 72
        '
        'ButtonML127
        '
        Me.ButtonML127.Location = New System.Drawing.Point(370, 622)
        Me.ButtonML127.Name = "ButtonML127"
        Me.ButtonML127.Size = New System.Drawing.Size(67, 21)
        Me.ButtonML127.TabIndex = 74
        Me.ButtonML127.Text = "ML127"
        Me.ButtonML127.UseVisualStyleBackColor = True
        '
        'CheckedListBoxposition
        '
        Me.CheckedListBoxposition.ContextMenuStrip = Me.ContextMenuStripposition
        Me.CheckedListBoxposition.FormattingEnabled = True
        Me.CheckedListBoxposition.Items.AddRange(New Object() {"GK", "CWP", "CB", "SB", "DMF", "WB", "CMF", "SMF", "AMF", "WF", "SS", "CF"})
        Me.CheckedListBoxposition.Location = New System.Drawing.Point(244, 408)
        Me.CheckedListBoxposition.Name = "CheckedListBoxposition"
        Me.CheckedListBoxposition.Size = New System.Drawing.Size(83, 196)
        Me.CheckedListBoxposition.TabIndex = 77
        '
        'CheckedListBoxspecialability
        '
        Me.CheckedListBoxspecialability.ContextMenuStrip = Me.ContextMenuStripspecialability
        Me.CheckedListBoxspecialability.FormattingEnabled = True
        Me.CheckedListBoxspecialability.Items.AddRange(New Object() {"带球", "盘球大师", "门前嗅觉", "突前意识", "指挥官", "传球手", "射手天分", "擅长单刀", "柱式中锋", "反越位", "中距射门", "边路好手", "中路猛将", "点球专家", "一脚传球", "外脚背", "贴身紧逼", "铲断高手", "掩护补位", "后防统帅", "扑救点球", "化解单刀", "大力手抛球"})
        Me.CheckedListBoxspecialability.Location = New System.Drawing.Point(361, 100)
        Me.CheckedListBoxspecialability.Name = "CheckedListBoxspecialability"
        Me.CheckedListBoxspecialability.Size = New System.Drawing.Size(207, 372)
        Me.CheckedListBoxspecialability.TabIndex = 80
        '
        'ComboBoxfitness
        '
        Me.ComboBoxfitness.FormattingEnabled = True
        Me.ComboBoxfitness.Items.AddRange(New Object() {"不修改", "最高", "最低"})
        Me.ComboBoxfitness.Location = New System.Drawing.Point(244, 111)
        Me.ComboBoxfitness.Name = "ComboBoxfitness"
        Me.ComboBoxfitness.Size = New System.Drawing.Size(70, 20)
        Me.ComboBoxfitness.TabIndex = 85
        '
        'ContextMenuStripposition
        '
        Me.ContextMenuStripposition.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全部选择ToolStripMenuItem, Me.全部取消ToolStripMenuItem})
        Me.ContextMenuStripposition.Name = "ContextMenuStripposition"
        Me.ContextMenuStripposition.Size = New System.Drawing.Size(119, 48)
        '
        '全部选择ToolStripMenuItem
        '
        Me.全部选择ToolStripMenuItem.Name = "全部选择ToolStripMenuItem"
        Me.全部选择ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.全部选择ToolStripMenuItem.Text = "全部选择"
        '
        '全部取消ToolStripMenuItem
        '
        Me.全部取消ToolStripMenuItem.Name = "全部取消ToolStripMenuItem"
        Me.全部取消ToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.全部取消ToolStripMenuItem.Text = "全部取消"
        '
        'ContextMenuStripspecialability
        '
        Me.ContextMenuStripspecialability.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全部选择ToolStripMenuItem1, Me.全部取消ToolStripMenuItem1})
        Me.ContextMenuStripspecialability.Name = "ContextMenuStripspecialability"
        Me.ContextMenuStripspecialability.Size = New System.Drawing.Size(119, 48)
        '
        '全部选择ToolStripMenuItem1
        '
        Me.全部选择ToolStripMenuItem1.Name = "全部选择ToolStripMenuItem1"
        Me.全部选择ToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.全部选择ToolStripMenuItem1.Text = "全部选择"
        '
        '全部取消ToolStripMenuItem1
        '
        Me.全部取消ToolStripMenuItem1.Name = "全部取消ToolStripMenuItem1"
        Me.全部取消ToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.全部取消ToolStripMenuItem1.Text = "全部取消"
        '
        'TextBoxbackname
        '
        Me.TextBoxbackname.Location = New System.Drawing.Point(361, 24)
        Me.TextBoxbackname.Name = "TextBoxbackname"
        Me.TextBoxbackname.Size = New System.Drawing.Size(206, 21)
        Me.TextBoxbackname.TabIndex = 83
        '
        'Dialogpesman
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(601, 657)
        Me.Controls.Add(Me.ComboBoxfitness)
        Me.Controls.Add(Me.TextBoxbackname)
        Me.Controls.Add(Me.CheckedListBoxspecialability)
        Me.Controls.Add(Me.CheckedListBoxposition)
        Me.Controls.Add(Me.TextBoxmentality)
        Me.Controls.Add(Me.ComboBoxcountry)
        Me.Controls.Add(Me.TextBoxgoal_keeping_skill)
        Me.Controls.Add(Me.TextBoxgrow)
        Me.Controls.Add(Me.TextBoxheight)
        Me.Controls.Add(Me.TextBoxage)
        Me.Controls.Add(Me.TextBoxstamina)
        Me.Controls.Add(Me.ButtonML127)
        Me.Controls.Add(Me.TextBoxtopspeed)
        Me.Controls.Add(Me.TextBoxacceleration)
        Me.Controls.Add(Me.TextBoxresponse)
        Me.Controls.Add(Me.TextBoxagility)
        Me.Controls.Add(Me.TextBoxdribble_accuracy)
        Me.Controls.Add(Me.TextBoxdribble_speed)
        Me.Controls.Add(Me.TextBoxshort_pass_accuracy)
        Me.Controls.Add(Me.TextBoxshort_pass_speed)
        Me.Controls.Add(Me.TextBoxlong_pass_accuracy)
        Me.Controls.Add(Me.TextBoxlong_pass_speed)
        Me.Controls.Add(Me.TextBoxshot_accuracy)
        Me.Controls.Add(Me.TextBoxshot_power)
        Me.Controls.Add(Me.TextBoxshot_technique)
        Me.Controls.Add(Me.TextBoxfree_kick_accuracy)
        Me.Controls.Add(Me.TextBoxcurling)
        Me.Controls.Add(Me.TextBoxheader)
        Me.Controls.Add(Me.TextBoxjump)
        Me.Controls.Add(Me.TextBoxteam_work_ability)
        Me.Controls.Add(Me.TextBoxtechnique)
        Me.Controls.Add(Me.TextBoxaggression)
        Me.Controls.Add(Me.TextBoxbalance)
        Me.Controls.Add(Me.TextBoxdefence)
        Me.Controls.Add(Me.TextBoxattack)
        Me.Controls.Add(Me.TextBoxman)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialogpesman"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "pelvoria PES系列ML修改器"
        Me.ContextMenuStripposition.ResumeLayout(False)
        Me.ContextMenuStripspecialability.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
