' Formpes2009 is a partial Windows Forms form. This part of it creates one instance of each helper
' class it holds and a CRC32 instance, and declares the menu and context-menu fields. It also
' exposes the single Classpessave object in field a under several names. Every alias and
' pass-through property reads or writes members of that one object, so a change made through any
' of these names is seen through all of them and through a. Field initializers run before the
' constructor body, so all these objects exist before InitializeComponent and any event handler
' run.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each alias property below returns a, so assigning a new object to this Public field changes
    ''' what all of them return from then on.
    ''' </summary>
    Public a As New Classpessave
    ''' <summary>
    ''' The helper objects are created once per form instance and are Public, so code outside the
    ''' form can reach them and share their state.
    ''' </summary>
    Public a_blman As New classpes2009_blman
    Public a_2010man As New classpes2010_man
    Public a_rude As New classpes2009_rude
    Public a_teamname As New classpes2009save_teamname
    Public a_man As New classpes2009save_man
    Public a_man_add As New classpes2009save_man_add
    Public a_mlclub As New classpes2009_mlclub
    Public a_mlclubplayer As New classpes2009_mlclubplayer
    Public a_pes2010mlteammenber As New classpes2010_mlteamplayer
    Public a_pes2010mlteam As New classpes2010_mlteam
    Public a_pes2010blclubplayer As New classpes2010_blclubplayer

    Public a_crc32 As New CRC32
    Friend ReadOnly Property pessave() As Classpessave
        Get
            Return a
        End Get
    End Property
    ''' <summary>
    ''' saveData, data, process_info, state and general_b each return a, just as pessave does. Being
    ''' ReadOnly stops these names from replacing a, but members of the object can still be changed
    ''' through them.
    ''' </summary>
    Friend ReadOnly Property saveData() As Classpessave
        Get
            Return a
        End Get
    End Property
    Friend ReadOnly Property data() As Classpessave
        Get
            Return a
        End Get
    End Property
    Friend ReadOnly Property process_info() As Classpessave
        Get
            Return a
        End Get
    End Property
    Friend ReadOnly Property state() As Classpessave
        Get
            Return a
        End Get
    End Property
    Friend ReadOnly Property general_b() As Classpessave
        Get
            Return a
        End Get
    End Property
    ''' <summary>
    ''' Bare member names used in the partial files, read as the members of a.
    ''' </summary>
    Friend Property pes2010mlteam_menber() As Classpessave.pes2010mlteam_menber1()
        Get
            ' The getter hands back whatever a.pes2010mlteam_menber yields, so element changes
            ' made by the caller act on that same array object.
            Return a.pes2010mlteam_menber
        End Get
        Set(ByVal value As Classpessave.pes2010mlteam_menber1())
            ' The setter replaces the array on a. Callers still holding the earlier array keep
            ' working on that old array, not the new one.
            a.pes2010mlteam_menber = value
        End Set
    End Property
    Friend Property savefileml_byte() As Byte()
        Get
            Return a.savefileml_byte
        End Get
        Set(ByVal value As Byte())
            a.savefileml_byte = value
        End Set
    End Property
    Friend Property pes2010mlteam() As Classpessave.pes2010mlteam1()
        Get
            Return a.pes2010mlteam
        End Get
        Set(ByVal value As Classpessave.pes2010mlteam1())
            a.pes2010mlteam = value
        End Set
    End Property
    Friend Property pes2010mlman() As Classpessave.pes2010mlman1()
        Get
            Return a.pes2010mlman
        End Get
        Set(ByVal value As Classpessave.pes2010mlman1())
            a.pes2010mlman = value
        End Set
    End Property
    ''' <summary>
    ''' userow and modifytype forward reads and writes straight to a, so the form keeps no separate
    ''' copy of either value.
    ''' </summary>
    Friend Property userow() As Integer()
        Get
            Return a.userow
        End Get
        Set(ByVal value As Integer())
            a.userow = value
        End Set
    End Property
    Friend Property modifytype() As String
        Get
            Return a.modifytype
        End Get
        Set(ByVal value As String)
            a.modifytype = value
        End Set
    End Property
    ''' <summary>
    ''' mlclub, man and nation are ReadOnly here, so the array reference cannot be swapped through
    ''' the form. Individual elements of the returned array can still be modified in place.
    ''' </summary>
    Friend ReadOnly Property mlclub() As Classpessave.club1()
        Get
            Return a.mlclub
        End Get
    End Property
    Friend ReadOnly Property man() As Classpessave.man1()
        Get
            Return a.man
        End Get
    End Property
    Friend ReadOnly Property language() As String
        Get
            Return a.language
        End Get
    End Property
    ''' <summary>
    ''' Entries added to or removed from the returned Hashtable act on the table that
    ''' a.mlplayer_number yields.
    ''' </summary>
    Friend ReadOnly Property mlplayer_number() As Hashtable
        Get
            Return a.mlplayer_number
        End Get
    End Property
    Friend ReadOnly Property nation() As Classpessave.nation1()
        Get
            Return a.nation
        End Get
    End Property
    ''' <summary>
    ''' Both flags start as False because Boolean fields default to False until code sets them.
    ''' </summary>
    Private flag_listview1 As Boolean
    Private flag_listview2 As Boolean
    ''' <summary>
    ''' Each dialog is created once and reused for the life of the form, so properties such as
    ''' FileName stay set between openings.
    ''' </summary>
    Private openfiledialog As New System.Windows.Forms.OpenFileDialog
    Private savefiledialog As New System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' InitializeComponent creates and wires the controls, so code that touches any control must
    ''' run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True. On the finalizer path,
        ' disposing is False, and components may be Nothing if the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, so the form's own resources are released even when components
        ' is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents means any handler with a Handles clause for them is
    ''' attached when the field is assigned and detached when it is reassigned.
    ''' </summary>
    Friend WithEvents 复制ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 粘贴ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 打开BL存档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存BL存档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 主角信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 球队信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Edit1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Edit1aToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit2aToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit3aToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 主角技能卡ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EDITToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示全体球员ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导出全体球员ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导入全体球员ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示球队名ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示球队ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 打开ML存档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存ML存档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示国籍ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示全体球员ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 显示球队ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
