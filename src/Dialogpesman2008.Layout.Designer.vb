Partial Class Dialogpesman2008
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Labelman = New System.Windows.Forms.Label
        Me.Labelattack = New System.Windows.Forms.Label
        Me.Labeldefence = New System.Windows.Forms.Label
        Me.Labelbalance = New System.Windows.Forms.Label
        Me.Labelstamina = New System.Windows.Forms.Label
        Me.Labeltopspeed = New System.Windows.Forms.Label
        Me.Labelacceleration = New System.Windows.Forms.Label
        Me.Labelresponse = New System.Windows.Forms.Label
        Me.Labelagility = New System.Windows.Forms.Label
        Me.Labeldribble_accuracy = New System.Windows.Forms.Label
        Me.Labeldribble_speed = New System.Windows.Forms.Label
        Me.Labelshort_pass_accuracy = New System.Windows.Forms.Label
        Me.Labelshort_pass_speed = New System.Windows.Forms.Label
        Me.Labellong_pass_accuracy = New System.Windows.Forms.Label
        Me.Labellong_pass_speed = New System.Windows.Forms.Label
        Me.Labelshot_accuracy = New System.Windows.Forms.Label
        Me.Labelshot_power = New System.Windows.Forms.Label
        Me.Labelshot_technique = New System.Windows.Forms.Label
        Me.Labelfree_kick_accuracy = New System.Windows.Forms.Label
        Me.Labelcurling = New System.Windows.Forms.Label
        Me.Labelheader = New System.Windows.Forms.Label
        Me.Labeljump = New System.Windows.Forms.Label
        Me.Labelteam_work_ability = New System.Windows.Forms.Label
        Me.Labeltechnique = New System.Windows.Forms.Label
        Me.Labelaggression = New System.Windows.Forms.Label
        Me.Labelmentality = New System.Windows.Forms.Label
        Me.Labelgoal_keeping_skill = New System.Windows.Forms.Label
        Me.Labelgrow = New System.Windows.Forms.Label
        Me.Labelheight = New System.Windows.Forms.Label
        Me.Labelcountry = New System.Windows.Forms.Label
        Me.Labelage = New System.Windows.Forms.Label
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComboBoxcountry = New System.Windows.Forms.ComboBox
        Me.ButtonML127 = New System.Windows.Forms.Button
        Me.CheckedListBoxposition = New System.Windows.Forms.CheckedListBox
        Me.ContextMenuStripposition = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.全部选择ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.全部取消ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Labelposition = New System.Windows.Forms.Label
        Me.Labelspecialability = New System.Windows.Forms.Label
        Me.CheckedListBoxspecialability = New System.Windows.Forms.CheckedListBox
        Me.ContextMenuStripspecialability = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.全部选择ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.全部取消ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBoxbackname = New System.Windows.Forms.TextBox
        Me.Labelfitness = New System.Windows.Forms.Label
        Me.ComboBoxfitness = New System.Windows.Forms.ComboBox
        Me.ComboBoxwfaccuracy = New System.Windows.Forms.ComboBox
        Me.Labelwfaccuracy = New System.Windows.Forms.Label
        Me.ComboBoxwffrequency = New System.Windows.Forms.ComboBox
        Me.Labelwffrequency = New System.Windows.Forms.Label
        Me.ComboBoxconsistancy = New System.Windows.Forms.ComboBox
        Me.Labelconsistancy = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ContextMenuStripposition.SuspendLayout()
        Me.ContextMenuStripspecialability.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(443, 619)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "确定"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "取消"
        '
        'Labelman
        '
        Me.Labelman.AutoSize = True
        Me.Labelman.Location = New System.Drawing.Point(31, 27)
        Me.Labelman.Name = "Labelman"
        Me.Labelman.Size = New System.Drawing.Size(29, 12)
        Me.Labelman.TabIndex = 1
        Me.Labelman.Text = "球员"
        '
        'Labelattack
        '
        Me.Labelattack.AutoSize = True
        Me.Labelattack.ForeColor = System.Drawing.Color.Black
        Me.Labelattack.Location = New System.Drawing.Point(31, 56)
        Me.Labelattack.Name = "Labelattack"
        Me.Labelattack.Size = New System.Drawing.Size(29, 12)
        Me.Labelattack.TabIndex = 2
        Me.Labelattack.Text = "攻击"
        '
        'Labeldefence
        '
        Me.Labeldefence.AutoSize = True
        Me.Labeldefence.ForeColor = System.Drawing.Color.Black
        Me.Labeldefence.Location = New System.Drawing.Point(31, 95)
        Me.Labeldefence.Name = "Labeldefence"
        Me.Labeldefence.Size = New System.Drawing.Size(29, 12)
        Me.Labeldefence.TabIndex = 3
        Me.Labeldefence.Text = "防守"
        '
        'Labelbalance
        '
        Me.Labelbalance.AutoSize = True
        Me.Labelbalance.ForeColor = System.Drawing.Color.Black
        Me.Labelbalance.Location = New System.Drawing.Point(31, 135)
        Me.Labelbalance.Name = "Labelbalance"
        Me.Labelbalance.Size = New System.Drawing.Size(29, 12)
        Me.Labelbalance.TabIndex = 4
        Me.Labelbalance.Text = "平衡"
        '
        'Labelstamina
        '
        Me.Labelstamina.AutoSize = True
        Me.Labelstamina.ForeColor = System.Drawing.Color.Black
        Me.Labelstamina.Location = New System.Drawing.Point(31, 174)
        Me.Labelstamina.Name = "Labelstamina"
        Me.Labelstamina.Size = New System.Drawing.Size(29, 12)
        Me.Labelstamina.TabIndex = 5
        Me.Labelstamina.Text = "体力"
        '
        'Labeltopspeed
        '
        Me.Labeltopspeed.AutoSize = True
        Me.Labeltopspeed.ForeColor = System.Drawing.Color.Black
        Me.Labeltopspeed.Location = New System.Drawing.Point(31, 213)
        Me.Labeltopspeed.Name = "Labeltopspeed"
        Me.Labeltopspeed.Size = New System.Drawing.Size(53, 12)
        Me.Labeltopspeed.TabIndex = 6
        Me.Labeltopspeed.Text = "极限速度"
        '
        'Labelacceleration
        '
        Me.Labelacceleration.AutoSize = True
        Me.Labelacceleration.ForeColor = System.Drawing.Color.Black
        Me.Labelacceleration.Location = New System.Drawing.Point(31, 252)
        Me.Labelacceleration.Name = "Labelacceleration"
        Me.Labelacceleration.Size = New System.Drawing.Size(53, 12)
        Me.Labelacceleration.TabIndex = 7
        Me.Labelacceleration.Text = "启动速度"
        '
        'Labelresponse
        '
        Me.Labelresponse.AutoSize = True
        Me.Labelresponse.ForeColor = System.Drawing.Color.Black
        Me.Labelresponse.Location = New System.Drawing.Point(31, 291)
        Me.Labelresponse.Name = "Labelresponse"
        Me.Labelresponse.Size = New System.Drawing.Size(29, 12)
        Me.Labelresponse.TabIndex = 8
        Me.Labelresponse.Text = "反应"
        '
        'Labelagility
        '
        Me.Labelagility.AutoSize = True
        Me.Labelagility.ForeColor = System.Drawing.Color.Black
        Me.Labelagility.Location = New System.Drawing.Point(31, 330)
        Me.Labelagility.Name = "Labelagility"
        Me.Labelagility.Size = New System.Drawing.Size(29, 12)
        Me.Labelagility.TabIndex = 9
        Me.Labelagility.Text = "敏捷"
        '
        'Labeldribble_accuracy
        '
        Me.Labeldribble_accuracy.AutoSize = True
        Me.Labeldribble_accuracy.ForeColor = System.Drawing.Color.Black
        Me.Labeldribble_accuracy.Location = New System.Drawing.Point(31, 369)
        Me.Labeldribble_accuracy.Name = "Labeldribble_accuracy"
        Me.Labeldribble_accuracy.Size = New System.Drawing.Size(53, 12)
        Me.Labeldribble_accuracy.TabIndex = 10
        Me.Labeldribble_accuracy.Text = "带球精度"
        '
        'Labeldribble_speed
        '
        Me.Labeldribble_speed.AutoSize = True
        Me.Labeldribble_speed.ForeColor = System.Drawing.Color.Black
        Me.Labeldribble_speed.Location = New System.Drawing.Point(31, 408)
        Me.Labeldribble_speed.Name = "Labeldribble_speed"
        Me.Labeldribble_speed.Size = New System.Drawing.Size(53, 12)
        Me.Labeldribble_speed.TabIndex = 11
        Me.Labeldribble_speed.Text = "带球速度"
        '
        'Labelshort_pass_accuracy
        '
        Me.Labelshort_pass_accuracy.AutoSize = True
        Me.Labelshort_pass_accuracy.ForeColor = System.Drawing.Color.Black
        Me.Labelshort_pass_accuracy.Location = New System.Drawing.Point(31, 447)
        Me.Labelshort_pass_accuracy.Name = "Labelshort_pass_accuracy"
        Me.Labelshort_pass_accuracy.Size = New System.Drawing.Size(53, 12)
        Me.Labelshort_pass_accuracy.TabIndex = 12
        Me.Labelshort_pass_accuracy.Text = "短传精度"
        '
        'Labelshort_pass_speed
        '
        Me.Labelshort_pass_speed.AutoSize = True
        Me.Labelshort_pass_speed.ForeColor = System.Drawing.Color.Black
        Me.Labelshort_pass_speed.Location = New System.Drawing.Point(31, 489)
        Me.Labelshort_pass_speed.Name = "Labelshort_pass_speed"
        Me.Labelshort_pass_speed.Size = New System.Drawing.Size(53, 12)
        Me.Labelshort_pass_speed.TabIndex = 13
        Me.Labelshort_pass_speed.Text = "短传速度"
        '
        'Labellong_pass_accuracy
        '
        Me.Labellong_pass_accuracy.AutoSize = True
        Me.Labellong_pass_accuracy.ForeColor = System.Drawing.Color.Black
        Me.Labellong_pass_accuracy.Location = New System.Drawing.Point(31, 531)
        Me.Labellong_pass_accuracy.Name = "Labellong_pass_accuracy"
        Me.Labellong_pass_accuracy.Size = New System.Drawing.Size(53, 12)
        Me.Labellong_pass_accuracy.TabIndex = 14
        Me.Labellong_pass_accuracy.Text = "长传精度"
        '
        'Labellong_pass_speed
        '
        Me.Labellong_pass_speed.AutoSize = True
        Me.Labellong_pass_speed.ForeColor = System.Drawing.Color.Black
        Me.Labellong_pass_speed.Location = New System.Drawing.Point(31, 570)
        Me.Labellong_pass_speed.Name = "Labellong_pass_speed"
        Me.Labellong_pass_speed.Size = New System.Drawing.Size(53, 12)
        Me.Labellong_pass_speed.TabIndex = 15
        Me.Labellong_pass_speed.Text = "长传速度"
        '
        'Labelshot_accuracy
        '
        Me.Labelshot_accuracy.AutoSize = True
        Me.Labelshot_accuracy.ForeColor = System.Drawing.Color.Black
        Me.Labelshot_accuracy.Location = New System.Drawing.Point(135, 56)
        Me.Labelshot_accuracy.Name = "Labelshot_accuracy"
        Me.Labelshot_accuracy.Size = New System.Drawing.Size(53, 12)
        Me.Labelshot_accuracy.TabIndex = 16
        Me.Labelshot_accuracy.Text = "射门精度"
        '
        'Labelshot_power
        '
        Me.Labelshot_power.AutoSize = True
        Me.Labelshot_power.ForeColor = System.Drawing.Color.Black
        Me.Labelshot_power.Location = New System.Drawing.Point(135, 95)
        Me.Labelshot_power.Name = "Labelshot_power"
        Me.Labelshot_power.Size = New System.Drawing.Size(53, 12)
        Me.Labelshot_power.TabIndex = 17
        Me.Labelshot_power.Text = "射门力量"
        '
        'Labelshot_technique
        '
        Me.Labelshot_technique.AutoSize = True
        Me.Labelshot_technique.ForeColor = System.Drawing.Color.Black
        Me.Labelshot_technique.Location = New System.Drawing.Point(135, 135)
        Me.Labelshot_technique.Name = "Labelshot_technique"
        Me.Labelshot_technique.Size = New System.Drawing.Size(53, 12)
        Me.Labelshot_technique.TabIndex = 18
        Me.Labelshot_technique.Text = "射门技术"
        '
        'Labelfree_kick_accuracy
        '
        Me.Labelfree_kick_accuracy.AutoSize = True
        Me.Labelfree_kick_accuracy.ForeColor = System.Drawing.Color.Black
        Me.Labelfree_kick_accuracy.Location = New System.Drawing.Point(135, 174)
        Me.Labelfree_kick_accuracy.Name = "Labelfree_kick_accuracy"
        Me.Labelfree_kick_accuracy.Size = New System.Drawing.Size(65, 12)
        Me.Labelfree_kick_accuracy.TabIndex = 19
        Me.Labelfree_kick_accuracy.Text = "任意球精度"
        '
        'Labelcurling
        '
        Me.Labelcurling.AutoSize = True
        Me.Labelcurling.ForeColor = System.Drawing.Color.Black
        Me.Labelcurling.Location = New System.Drawing.Point(135, 213)
        Me.Labelcurling.Name = "Labelcurling"
        Me.Labelcurling.Size = New System.Drawing.Size(29, 12)
        Me.Labelcurling.TabIndex = 20
        Me.Labelcurling.Text = "弧度"
        '
        'Labelheader
        '
        Me.Labelheader.AutoSize = True
        Me.Labelheader.ForeColor = System.Drawing.Color.Black
        Me.Labelheader.Location = New System.Drawing.Point(135, 252)
        Me.Labelheader.Name = "Labelheader"
        Me.Labelheader.Size = New System.Drawing.Size(29, 12)
        Me.Labelheader.TabIndex = 21
        Me.Labelheader.Text = "头球"
        '
        'Labeljump
        '
        Me.Labeljump.AutoSize = True
        Me.Labeljump.ForeColor = System.Drawing.Color.Black
        Me.Labeljump.Location = New System.Drawing.Point(135, 291)
        Me.Labeljump.Name = "Labeljump"
        Me.Labeljump.Size = New System.Drawing.Size(29, 12)
        Me.Labeljump.TabIndex = 22
        Me.Labeljump.Text = "弹跳"
        '
        'Labelteam_work_ability
        '
        Me.Labelteam_work_ability.AutoSize = True
        Me.Labelteam_work_ability.ForeColor = System.Drawing.Color.Black
        Me.Labelteam_work_ability.Location = New System.Drawing.Point(135, 330)
        Me.Labelteam_work_ability.Name = "Labelteam_work_ability"
        Me.Labelteam_work_ability.Size = New System.Drawing.Size(29, 12)
        Me.Labelteam_work_ability.TabIndex = 23
        Me.Labelteam_work_ability.Text = "配合"
        '
        'Labeltechnique
        '
        Me.Labeltechnique.AutoSize = True
        Me.Labeltechnique.ForeColor = System.Drawing.Color.Black
        Me.Labeltechnique.Location = New System.Drawing.Point(135, 369)
        Me.Labeltechnique.Name = "Labeltechnique"
        Me.Labeltechnique.Size = New System.Drawing.Size(29, 12)
        Me.Labeltechnique.TabIndex = 24
        Me.Labeltechnique.Text = "技术"
        '
        'Labelaggression
        '
        Me.Labelaggression.AutoSize = True
        Me.Labelaggression.ForeColor = System.Drawing.Color.Black
        Me.Labelaggression.Location = New System.Drawing.Point(135, 408)
        Me.Labelaggression.Name = "Labelaggression"
        Me.Labelaggression.Size = New System.Drawing.Size(29, 12)
        Me.Labelaggression.TabIndex = 25
        Me.Labelaggression.Text = "侵略"
        '
        'Labelmentality
        '
        Me.Labelmentality.AutoSize = True
        Me.Labelmentality.ForeColor = System.Drawing.Color.Black
        Me.Labelmentality.Location = New System.Drawing.Point(135, 447)
        Me.Labelmentality.Name = "Labelmentality"
        Me.Labelmentality.Size = New System.Drawing.Size(53, 12)
        Me.Labelmentality.TabIndex = 26
        Me.Labelmentality.Text = "心理素质"
        '
        'Labelgoal_keeping_skill
        '
        Me.Labelgoal_keeping_skill.AutoSize = True
        Me.Labelgoal_keeping_skill.ForeColor = System.Drawing.Color.Black
        Me.Labelgoal_keeping_skill.Location = New System.Drawing.Point(135, 489)
        Me.Labelgoal_keeping_skill.Name = "Labelgoal_keeping_skill"
        Me.Labelgoal_keeping_skill.Size = New System.Drawing.Size(29, 12)
        Me.Labelgoal_keeping_skill.TabIndex = 27
        Me.Labelgoal_keeping_skill.Text = "门将"
        '
        'Labelgrow
        '
        Me.Labelgrow.AutoSize = True
        Me.Labelgrow.ForeColor = System.Drawing.Color.Black
        Me.Labelgrow.Location = New System.Drawing.Point(242, 56)
        Me.Labelgrow.Name = "Labelgrow"
        Me.Labelgrow.Size = New System.Drawing.Size(53, 12)
        Me.Labelgrow.TabIndex = 32
        Me.Labelgrow.Text = "成长曲线"
        '
        'Labelheight
        '
        Me.Labelheight.AutoSize = True
        Me.Labelheight.ForeColor = System.Drawing.Color.Black
        Me.Labelheight.Location = New System.Drawing.Point(135, 528)
        Me.Labelheight.Name = "Labelheight"
        Me.Labelheight.Size = New System.Drawing.Size(29, 12)
        Me.Labelheight.TabIndex = 33
        Me.Labelheight.Text = "身高"
        '
        'Labelcountry
        '
        Me.Labelcountry.AutoSize = True
        Me.Labelcountry.ForeColor = System.Drawing.Color.Black
        Me.Labelcountry.Location = New System.Drawing.Point(359, 56)
        Me.Labelcountry.Name = "Labelcountry"
        Me.Labelcountry.Size = New System.Drawing.Size(29, 12)
        Me.Labelcountry.TabIndex = 34
        Me.Labelcountry.Text = "国籍"
        '
        'Labelage
        '
        Me.Labelage.AutoSize = True
        Me.Labelage.ForeColor = System.Drawing.Color.Black
        Me.Labelage.Location = New System.Drawing.Point(135, 570)
        Me.Labelage.Name = "Labelage"
        Me.Labelage.Size = New System.Drawing.Size(29, 12)
        Me.Labelage.TabIndex = 35
        Me.Labelage.Text = "年龄"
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
        'Labelposition
        '
        Me.Labelposition.AutoSize = True
        Me.Labelposition.Location = New System.Drawing.Point(242, 393)
        Me.Labelposition.Name = "Labelposition"
        Me.Labelposition.Size = New System.Drawing.Size(29, 12)
        Me.Labelposition.TabIndex = 78
        Me.Labelposition.Text = "位置"
        '
        'Labelspecialability
        '
        Me.Labelspecialability.AutoSize = True
        Me.Labelspecialability.Location = New System.Drawing.Point(366, 85)
        Me.Labelspecialability.Name = "Labelspecialability"
        Me.Labelspecialability.Size = New System.Drawing.Size(53, 12)
        Me.Labelspecialability.TabIndex = 79
        Me.Labelspecialability.Text = "特殊能力"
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
        'Labelfitness
        '
        Me.Labelfitness.AutoSize = True
        Me.Labelfitness.ForeColor = System.Drawing.Color.Black
        Me.Labelfitness.Location = New System.Drawing.Point(242, 95)
        Me.Labelfitness.Name = "Labelfitness"
        Me.Labelfitness.Size = New System.Drawing.Size(29, 12)
        Me.Labelfitness.TabIndex = 84
        Me.Labelfitness.Text = "适应"
        '
        'ComboBoxfitness
        '
        Me.ComboBoxfitness.FormattingEnabled = True
        Me.ComboBoxfitness.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBoxfitness.Location = New System.Drawing.Point(244, 111)
        Me.ComboBoxfitness.Name = "ComboBoxfitness"
        Me.ComboBoxfitness.Size = New System.Drawing.Size(35, 20)
        Me.ComboBoxfitness.TabIndex = 85
        '
        'ComboBoxwfaccuracy
        '
        Me.ComboBoxwfaccuracy.FormattingEnabled = True
        Me.ComboBoxwfaccuracy.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBoxwfaccuracy.Location = New System.Drawing.Point(244, 151)
        Me.ComboBoxwfaccuracy.Name = "ComboBoxwfaccuracy"
        Me.ComboBoxwfaccuracy.Size = New System.Drawing.Size(35, 20)
        Me.ComboBoxwfaccuracy.TabIndex = 87
        '
        'Labelwfaccuracy
        '
        Me.Labelwfaccuracy.AutoSize = True
        Me.Labelwfaccuracy.ForeColor = System.Drawing.Color.Black
        Me.Labelwfaccuracy.Location = New System.Drawing.Point(242, 135)
        Me.Labelwfaccuracy.Name = "Labelwfaccuracy"
        Me.Labelwfaccuracy.Size = New System.Drawing.Size(77, 12)
        Me.Labelwfaccuracy.TabIndex = 86
        Me.Labelwfaccuracy.Text = "非惯用脚精度"
        '
        'ComboBoxwffrequency
        '
        Me.ComboBoxwffrequency.FormattingEnabled = True
        Me.ComboBoxwffrequency.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.ComboBoxwffrequency.Location = New System.Drawing.Point(244, 190)
        Me.ComboBoxwffrequency.Name = "ComboBoxwffrequency"
        Me.ComboBoxwffrequency.Size = New System.Drawing.Size(35, 20)
        Me.ComboBoxwffrequency.TabIndex = 89
        '
        'Labelwffrequency
        '
        Me.Labelwffrequency.AutoSize = True
        Me.Labelwffrequency.ForeColor = System.Drawing.Color.Black
        Me.Labelwffrequency.Location = New System.Drawing.Point(242, 174)
        Me.Labelwffrequency.Name = "Labelwffrequency"
        Me.Labelwffrequency.Size = New System.Drawing.Size(77, 12)
        Me.Labelwffrequency.TabIndex = 88
        Me.Labelwffrequency.Text = "非惯用脚频度"
        '
        'ComboBoxconsistancy
        '
        Me.ComboBoxconsistancy.FormattingEnabled = True
        Me.ComboBoxconsistancy.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.ComboBoxconsistancy.Location = New System.Drawing.Point(244, 229)
        Me.ComboBoxconsistancy.Name = "ComboBoxconsistancy"
        Me.ComboBoxconsistancy.Size = New System.Drawing.Size(35, 20)
        Me.ComboBoxconsistancy.TabIndex = 91
        '
        'Labelconsistancy
        '
        Me.Labelconsistancy.AutoSize = True
        Me.Labelconsistancy.ForeColor = System.Drawing.Color.Black
        Me.Labelconsistancy.Location = New System.Drawing.Point(242, 213)
        Me.Labelconsistancy.Name = "Labelconsistancy"
        Me.Labelconsistancy.Size = New System.Drawing.Size(53, 12)
        Me.Labelconsistancy.TabIndex = 90
        Me.Labelconsistancy.Text = "受伤耐性"
        '
        'Dialogpesman2008
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(601, 657)
        Me.Controls.Add(Me.ComboBoxconsistancy)
        Me.Controls.Add(Me.Labelconsistancy)
        Me.Controls.Add(Me.ComboBoxwffrequency)
        Me.Controls.Add(Me.Labelwffrequency)
        Me.Controls.Add(Me.ComboBoxwfaccuracy)
        Me.Controls.Add(Me.Labelwfaccuracy)
        Me.Controls.Add(Me.ComboBoxfitness)
        Me.Controls.Add(Me.Labelfitness)
        Me.Controls.Add(Me.TextBoxbackname)
        Me.Controls.Add(Me.CheckedListBoxspecialability)
        Me.Controls.Add(Me.Labelposition)
        Me.Controls.Add(Me.Labelspecialability)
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
        Me.Controls.Add(Me.Labelage)
        Me.Controls.Add(Me.Labelheight)
        Me.Controls.Add(Me.Labelgrow)
        Me.Controls.Add(Me.Labelcountry)
        Me.Controls.Add(Me.Labelgoal_keeping_skill)
        Me.Controls.Add(Me.Labelmentality)
        Me.Controls.Add(Me.Labelaggression)
        Me.Controls.Add(Me.Labeltechnique)
        Me.Controls.Add(Me.Labelteam_work_ability)
        Me.Controls.Add(Me.Labeljump)
        Me.Controls.Add(Me.Labelheader)
        Me.Controls.Add(Me.Labelcurling)
        Me.Controls.Add(Me.Labelfree_kick_accuracy)
        Me.Controls.Add(Me.Labelshot_technique)
        Me.Controls.Add(Me.Labelshot_power)
        Me.Controls.Add(Me.Labelshot_accuracy)
        Me.Controls.Add(Me.Labellong_pass_speed)
        Me.Controls.Add(Me.Labellong_pass_accuracy)
        Me.Controls.Add(Me.Labelshort_pass_speed)
        Me.Controls.Add(Me.Labelshort_pass_accuracy)
        Me.Controls.Add(Me.Labeldribble_speed)
        Me.Controls.Add(Me.Labeldribble_accuracy)
        Me.Controls.Add(Me.Labelagility)
        Me.Controls.Add(Me.Labelresponse)
        Me.Controls.Add(Me.Labelacceleration)
        Me.Controls.Add(Me.Labeltopspeed)
        Me.Controls.Add(Me.Labelstamina)
        Me.Controls.Add(Me.Labelbalance)
        Me.Controls.Add(Me.Labeldefence)
        Me.Controls.Add(Me.Labelattack)
        Me.Controls.Add(Me.Labelman)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialogpesman2008"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "pelvoria PES系列ML修改器"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ContextMenuStripposition.ResumeLayout(False)
        Me.ContextMenuStripspecialability.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
