<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogpesman2008
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Labelman As System.Windows.Forms.Label
    Friend WithEvents Labelattack As System.Windows.Forms.Label
    Friend WithEvents Labeldefence As System.Windows.Forms.Label
    Friend WithEvents Labelbalance As System.Windows.Forms.Label
    Friend WithEvents Labelstamina As System.Windows.Forms.Label
    Friend WithEvents Labeltopspeed As System.Windows.Forms.Label
    Friend WithEvents Labelacceleration As System.Windows.Forms.Label
    Friend WithEvents Labelresponse As System.Windows.Forms.Label
    Friend WithEvents Labelagility As System.Windows.Forms.Label
    Friend WithEvents Labeldribble_accuracy As System.Windows.Forms.Label
    Friend WithEvents Labeldribble_speed As System.Windows.Forms.Label
    Friend WithEvents Labelshort_pass_accuracy As System.Windows.Forms.Label
    Friend WithEvents Labelshort_pass_speed As System.Windows.Forms.Label
    Friend WithEvents Labellong_pass_accuracy As System.Windows.Forms.Label
    Friend WithEvents Labellong_pass_speed As System.Windows.Forms.Label
    Friend WithEvents Labelshot_accuracy As System.Windows.Forms.Label
    Friend WithEvents Labelshot_power As System.Windows.Forms.Label
    Friend WithEvents Labelshot_technique As System.Windows.Forms.Label
    Friend WithEvents Labelfree_kick_accuracy As System.Windows.Forms.Label
    Friend WithEvents Labelcurling As System.Windows.Forms.Label
    Friend WithEvents Labelheader As System.Windows.Forms.Label
    Friend WithEvents Labeljump As System.Windows.Forms.Label
    Friend WithEvents Labelteam_work_ability As System.Windows.Forms.Label
    Friend WithEvents Labeltechnique As System.Windows.Forms.Label
    Friend WithEvents Labelaggression As System.Windows.Forms.Label
    Friend WithEvents Labelmentality As System.Windows.Forms.Label
    Friend WithEvents Labelgoal_keeping_skill As System.Windows.Forms.Label
    Friend WithEvents Labelgrow As System.Windows.Forms.Label
    Friend WithEvents Labelheight As System.Windows.Forms.Label
    Friend WithEvents Labelcountry As System.Windows.Forms.Label
    Friend WithEvents Labelage As System.Windows.Forms.Label
    Friend WithEvents TextBoxman As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxattack As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxdefence As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxbalance As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxaggression As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxtechnique As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxteam_work_ability As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxjump As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxheader As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxcurling As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxfree_kick_accuracy As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxshot_technique As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxshot_power As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxshot_accuracy As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxlong_pass_speed As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxlong_pass_accuracy As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxshort_pass_speed As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxshort_pass_accuracy As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxdribble_speed As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxdribble_accuracy As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxagility As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxresponse As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxacceleration As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxtopspeed As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxstamina As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxage As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxheight As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxgrow As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxgoal_keeping_skill As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxmentality As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ComboBoxcountry As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonML127 As System.Windows.Forms.Button
    Friend WithEvents CheckedListBoxposition As System.Windows.Forms.CheckedListBox
    Friend WithEvents Labelposition As System.Windows.Forms.Label
    Friend WithEvents Labelspecialability As System.Windows.Forms.Label
    Friend WithEvents CheckedListBoxspecialability As System.Windows.Forms.CheckedListBox
    Friend WithEvents ContextMenuStripposition As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 全部选择ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全部取消ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripspecialability As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 全部选择ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全部取消ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxbackname As System.Windows.Forms.TextBox
    Friend WithEvents Labelfitness As System.Windows.Forms.Label
    Friend WithEvents ComboBoxfitness As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxwfaccuracy As System.Windows.Forms.ComboBox
    Friend WithEvents Labelwfaccuracy As System.Windows.Forms.Label
    Friend WithEvents ComboBoxwffrequency As System.Windows.Forms.ComboBox
    Friend WithEvents Labelwffrequency As System.Windows.Forms.Label
    Friend WithEvents ComboBoxconsistancy As System.Windows.Forms.ComboBox
    Friend WithEvents Labelconsistancy As System.Windows.Forms.Label

End Class
