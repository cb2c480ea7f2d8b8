<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen1
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashScreen1))
        Me.Label1 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KAPCOMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.生化危机2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItembio2_big5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItembio2_gbk = New System.Windows.Forms.ToolStripMenuItem
        Me.生化危机3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItembio3_98cn = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItembio3_xp = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItembiow = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemresw = New System.Windows.Forms.ToolStripMenuItem
        Me.生化危机4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItembio4_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemres4_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItembio4_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemres4_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItembio4_hk = New System.Windows.Forms.ToolStripMenuItem
        Me.生化危机5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResidentEvil5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DX9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DX10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KONAMIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PES6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WE2007ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PES2008ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.PES2008SaveEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PES2009ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AND11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.AND14ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PES2010ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KOEIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.天创ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PK日文10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PK繁中版10新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.太阁立志传4繁中10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.天下统一5日文101ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.天下统一5日文103ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MYTOOLSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.转码器天创解密器ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.自定义ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.NEWEDITIONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("宋体", 26.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(357, 35)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "pelvoria games editor"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KAPCOMToolStripMenuItem, Me.KONAMIToolStripMenuItem, Me.KOEIToolStripMenuItem, Me.ToolStripMenuItem3, Me.MYTOOLSToolStripMenuItem, Me.ToolStripSeparator1, Me.NEWEDITIONToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(173, 178)
        '
        'KAPCOMToolStripMenuItem
        '
        Me.KAPCOMToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.生化危机2ToolStripMenuItem, Me.生化危机3ToolStripMenuItem, Me.ToolStripMenuItembiow, Me.生化危机4ToolStripMenuItem, Me.生化危机5ToolStripMenuItem})
        Me.KAPCOMToolStripMenuItem.Name = "KAPCOMToolStripMenuItem"
        Me.KAPCOMToolStripMenuItem.Size = New System.Drawing.Size(172, 24)
        Me.KAPCOMToolStripMenuItem.Text = "CAPCOM"
        '
        '生化危机2ToolStripMenuItem
        '
        Me.生化危机2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItembio2_big5, Me.ToolStripMenuItembio2_gbk})
        Me.生化危机2ToolStripMenuItem.Name = "生化危机2ToolStripMenuItem"
        Me.生化危机2ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.生化危机2ToolStripMenuItem.Text = "生化危机2"
        '
        'ToolStripMenuItembio2_big5
        '
        Me.ToolStripMenuItembio2_big5.Name = "ToolStripMenuItembio2_big5"
        Me.ToolStripMenuItembio2_big5.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripMenuItembio2_big5.Text = "繁体版"
        '
        'ToolStripMenuItembio2_gbk
        '
        Me.ToolStripMenuItembio2_gbk.Name = "ToolStripMenuItembio2_gbk"
        Me.ToolStripMenuItembio2_gbk.Size = New System.Drawing.Size(106, 22)
        Me.ToolStripMenuItembio2_gbk.Text = "简体版"
        '
        '生化危机3ToolStripMenuItem
        '
        Me.生化危机3ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItembio3_98cn, Me.ToolStripMenuItembio3_xp})
        Me.生化危机3ToolStripMenuItem.Name = "生化危机3ToolStripMenuItem"
        Me.生化危机3ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.生化危机3ToolStripMenuItem.Text = "生化危机3"
        '
        'ToolStripMenuItembio3_98cn
        '
        Me.ToolStripMenuItembio3_98cn.Name = "ToolStripMenuItembio3_98cn"
        Me.ToolStripMenuItembio3_98cn.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItembio3_98cn.Text = "98中文版"
        '
        'ToolStripMenuItembio3_xp
        '
        Me.ToolStripMenuItembio3_xp.Name = "ToolStripMenuItembio3_xp"
        Me.ToolStripMenuItembio3_xp.Size = New System.Drawing.Size(118, 22)
        Me.ToolStripMenuItembio3_xp.Text = "XP日文版"
        '
        'ToolStripMenuItembiow
        '
        Me.ToolStripMenuItembiow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem, Me.ToolStripMenuItemresw})
        Me.ToolStripMenuItembiow.Name = "ToolStripMenuItembiow"
        Me.ToolStripMenuItembiow.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItembiow.Text = "维罗尼卡"
        '
        'ToolStripMenuItem
        '
        Me.ToolStripMenuItem.Name = "ToolStripMenuItem"
        Me.ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripMenuItem.Text = "biohazard完整版"
        '
        'ToolStripMenuItemresw
        '
        Me.ToolStripMenuItemresw.Name = "ToolStripMenuItemresw"
        Me.ToolStripMenuItemresw.Size = New System.Drawing.Size(184, 22)
        Me.ToolStripMenuItemresw.Text = "resident evil完整版"
        '
        '生化危机4ToolStripMenuItem
        '
        Me.生化危机4ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItembio4_0, Me.ToolStripMenuItemres4_0, Me.ToolStripMenuItembio4_1, Me.ToolStripMenuItemres4_1, Me.ToolStripMenuItembio4_hk})
        Me.生化危机4ToolStripMenuItem.Name = "生化危机4ToolStripMenuItem"
        Me.生化危机4ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.生化危机4ToolStripMenuItem.Text = "生化危机4"
        '
        'ToolStripMenuItembio4_0
        '
        Me.ToolStripMenuItembio4_0.Enabled = False
        Me.ToolStripMenuItembio4_0.Name = "ToolStripMenuItembio4_0"
        Me.ToolStripMenuItembio4_0.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItembio4_0.Text = "biohazard 4 v1.0"
        '
        'ToolStripMenuItemres4_0
        '
        Me.ToolStripMenuItemres4_0.Enabled = False
        Me.ToolStripMenuItemres4_0.Name = "ToolStripMenuItemres4_0"
        Me.ToolStripMenuItemres4_0.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItemres4_0.Text = "resident evil 4 v1.0"
        '
        'ToolStripMenuItembio4_1
        '
        Me.ToolStripMenuItembio4_1.Enabled = False
        Me.ToolStripMenuItembio4_1.Name = "ToolStripMenuItembio4_1"
        Me.ToolStripMenuItembio4_1.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItembio4_1.Text = "biohazard 4 v1.1"
        '
        'ToolStripMenuItemres4_1
        '
        Me.ToolStripMenuItemres4_1.Enabled = False
        Me.ToolStripMenuItemres4_1.Name = "ToolStripMenuItemres4_1"
        Me.ToolStripMenuItemres4_1.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItemres4_1.Text = "resident evil 4 v1.1"
        '
        'ToolStripMenuItembio4_hk
        '
        Me.ToolStripMenuItembio4_hk.Enabled = False
        Me.ToolStripMenuItembio4_hk.Name = "ToolStripMenuItembio4_hk"
        Me.ToolStripMenuItembio4_hk.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItembio4_hk.Text = "香港繁体中文版"
        '
        '生化危机5ToolStripMenuItem
        '
        Me.生化危机5ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResidentEvil5ToolStripMenuItem})
        Me.生化危机5ToolStripMenuItem.Name = "生化危机5ToolStripMenuItem"
        Me.生化危机5ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.生化危机5ToolStripMenuItem.Text = "生化危机5"
        '
        'ResidentEvil5ToolStripMenuItem
        '
        Me.ResidentEvil5ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DX9ToolStripMenuItem, Me.DX10ToolStripMenuItem})
        Me.ResidentEvil5ToolStripMenuItem.Name = "ResidentEvil5ToolStripMenuItem"
        Me.ResidentEvil5ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ResidentEvil5ToolStripMenuItem.Text = "resident evil 5"
        '
        'DX9ToolStripMenuItem
        '
        Me.DX9ToolStripMenuItem.Name = "DX9ToolStripMenuItem"
        Me.DX9ToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.DX9ToolStripMenuItem.Text = "DX9"
        '
        'DX10ToolStripMenuItem
        '
        Me.DX10ToolStripMenuItem.Name = "DX10ToolStripMenuItem"
        Me.DX10ToolStripMenuItem.Size = New System.Drawing.Size(94, 22)
        Me.DX10ToolStripMenuItem.Text = "DX10"
        '
        'KONAMIToolStripMenuItem
        '
        Me.KONAMIToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PES6ToolStripMenuItem, Me.WE2007ToolStripMenuItem, Me.ToolStripMenuItem1, Me.PES2008ToolStripMenuItem, Me.ToolStripMenuItem2, Me.PES2008SaveEditToolStripMenuItem, Me.PES2009ToolStripMenuItem, Me.PES2010ToolStripMenuItem})
        Me.KONAMIToolStripMenuItem.Name = "KONAMIToolStripMenuItem"
        Me.KONAMIToolStripMenuItem.Size = New System.Drawing.Size(172, 24)
        Me.KONAMIToolStripMenuItem.Text = "KONAMI"
        '
        'PES6ToolStripMenuItem
        '
        Me.PES6ToolStripMenuItem.Name = "PES6ToolStripMenuItem"
        Me.PES6ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.PES6ToolStripMenuItem.Text = "PES6 ML"
        '
        'WE2007ToolStripMenuItem
        '
        Me.WE2007ToolStripMenuItem.Name = "WE2007ToolStripMenuItem"
        Me.WE2007ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.WE2007ToolStripMenuItem.Text = "WE2007 ML"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenuItem1.Text = "PES2008 V1.0 ML"
        '
        'PES2008ToolStripMenuItem
        '
        Me.PES2008ToolStripMenuItem.Name = "PES2008ToolStripMenuItem"
        Me.PES2008ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.PES2008ToolStripMenuItem.Text = "PES2008 V1.1 ML"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(160, 22)
        Me.ToolStripMenuItem2.Text = "PES2008 V1.2 ML"
        '
        'PES2008SaveEditToolStripMenuItem
        '
        Me.PES2008SaveEditToolStripMenuItem.Name = "PES2008SaveEditToolStripMenuItem"
        Me.PES2008SaveEditToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.PES2008SaveEditToolStripMenuItem.Text = "PES2008 save"
        '
        'PES2009ToolStripMenuItem
        '
        Me.PES2009ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AND11ToolStripMenuItem, Me.ToolStripMenuItem5, Me.AND14ToolStripMenuItem})
        Me.PES2009ToolStripMenuItem.Name = "PES2009ToolStripMenuItem"
        Me.PES2009ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.PES2009ToolStripMenuItem.Text = "PES2009"
        '
        'AND11ToolStripMenuItem
        '
        Me.AND11ToolStripMenuItem.Name = "AND11ToolStripMenuItem"
        Me.AND11ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.AND11ToolStripMenuItem.Text = "1.0AND1.1"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem5.Text = "1.2"
        '
        'AND14ToolStripMenuItem
        '
        Me.AND14ToolStripMenuItem.Name = "AND14ToolStripMenuItem"
        Me.AND14ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.AND14ToolStripMenuItem.Text = "1.3AND1.4"
        '
        'PES2010ToolStripMenuItem
        '
        Me.PES2010ToolStripMenuItem.Name = "PES2010ToolStripMenuItem"
        Me.PES2010ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.PES2010ToolStripMenuItem.Text = "PES2010"
        '
        'KOEIToolStripMenuItem
        '
        Me.KOEIToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.天创ToolStripMenuItem, Me.太阁立志传4繁中10ToolStripMenuItem})
        Me.KOEIToolStripMenuItem.Name = "KOEIToolStripMenuItem"
        Me.KOEIToolStripMenuItem.Size = New System.Drawing.Size(172, 24)
        Me.KOEIToolStripMenuItem.Text = "KOEI"
        '
        '天创ToolStripMenuItem
        '
        Me.天创ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PK日文10ToolStripMenuItem, Me.PK繁中版10新ToolStripMenuItem})
        Me.天创ToolStripMenuItem.Name = "天创ToolStripMenuItem"
        Me.天创ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.天创ToolStripMenuItem.Text = "信长之野望11：天创"
        '
        'PK日文10ToolStripMenuItem
        '
        Me.PK日文10ToolStripMenuItem.Name = "PK日文10ToolStripMenuItem"
        Me.PK日文10ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.PK日文10ToolStripMenuItem.Text = "PK日文版1.0"
        '
        'PK繁中版10新ToolStripMenuItem
        '
        Me.PK繁中版10新ToolStripMenuItem.Name = "PK繁中版10新ToolStripMenuItem"
        Me.PK繁中版10新ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.PK繁中版10新ToolStripMenuItem.Text = "PK繁中版1.0"
        '
        '太阁立志传4繁中10ToolStripMenuItem
        '
        Me.太阁立志传4繁中10ToolStripMenuItem.Name = "太阁立志传4繁中10ToolStripMenuItem"
        Me.太阁立志传4繁中10ToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.太阁立志传4繁中10ToolStripMenuItem.Text = "太阁立志传4繁中1.0(测试中）"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.天下统一5日文101ToolStripMenuItem, Me.天下统一5日文103ToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(172, 24)
        Me.ToolStripMenuItem3.Text = "SystemSoft Alpha"
        '
        '天下统一5日文101ToolStripMenuItem
        '
        Me.天下统一5日文101ToolStripMenuItem.Name = "天下统一5日文101ToolStripMenuItem"
        Me.天下统一5日文101ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.天下统一5日文101ToolStripMenuItem.Text = "天下统一5日文1.01(1.02)"
        '
        '天下统一5日文103ToolStripMenuItem
        '
        Me.天下统一5日文103ToolStripMenuItem.Name = "天下统一5日文103ToolStripMenuItem"
        Me.天下统一5日文103ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.天下统一5日文103ToolStripMenuItem.Text = "天下统一5日文1.03(1.04)"
        '
        'MYTOOLSToolStripMenuItem
        '
        Me.MYTOOLSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.转码器天创解密器ToolStripMenuItem, Me.自定义ToolStripMenuItem})
        Me.MYTOOLSToolStripMenuItem.Name = "MYTOOLSToolStripMenuItem"
        Me.MYTOOLSToolStripMenuItem.Size = New System.Drawing.Size(172, 24)
        Me.MYTOOLSToolStripMenuItem.Text = "MY TOOLS"
        '
        '转码器天创解密器ToolStripMenuItem
        '
        Me.转码器天创解密器ToolStripMenuItem.Name = "转码器天创解密器ToolStripMenuItem"
        Me.转码器天创解密器ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.转码器天创解密器ToolStripMenuItem.Text = "转码器、天创解密器"
        '
        '自定义ToolStripMenuItem
        '
        Me.自定义ToolStripMenuItem.Name = "自定义ToolStripMenuItem"
        Me.自定义ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.自定义ToolStripMenuItem.Text = "自定义内存数据器"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(169, 6)
        '
        'NEWEDITIONToolStripMenuItem
        '
        Me.NEWEDITIONToolStripMenuItem.Font = New System.Drawing.Font("宋体", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NEWEDITIONToolStripMenuItem.ForeColor = System.Drawing.Color.Blue
        Me.NEWEDITIONToolStripMenuItem.Name = "NEWEDITIONToolStripMenuItem"
        Me.NEWEDITIONToolStripMenuItem.Size = New System.Drawing.Size(172, 24)
        Me.NEWEDITIONToolStripMenuItem.Text = "NEW EDITION"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.ExitToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(172, 24)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Location = New System.Drawing.Point(0, 475)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 36)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "edition date : 2009.11.10" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "author       : pelvoria" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "techn" & _
            "ic      : dorvonor"
        '
        'PictureBox1
        '
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 38)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(655, 434)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'SplashScreen1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(655, 511)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashScreen1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KAPCOMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KONAMIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KOEIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生化危机2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生化危机3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItembio2_big5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItembio2_gbk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItembio3_98cn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItembio3_xp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItembiow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生化危机4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 天创ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemresw As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItembio4_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemres4_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItembio4_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemres4_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItembio4_hk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PES6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WE2007ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PES2008ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PES2008SaveEditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MYTOOLSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 天下统一5日文101ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PK日文10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 天下统一5日文103ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PK繁中版10新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PES2009ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AND11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NEWEDITIONToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 转码器天创解密器ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自定义ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AND14ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 太阁立志传4繁中10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents 生化危机5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResidentEvil5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DX9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DX10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PES2010ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
