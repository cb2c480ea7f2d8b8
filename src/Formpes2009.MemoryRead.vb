' Reads the PES 2009 game's live memory into the shared pessave state so the editor can display it
' and later write it back. The game process is found through WMI and opened. A signature scan then
' fixes the base address startaddr_bl, from which most other fields are located at fixed signed
' offsets. The code decodes the BL player's name and packed attribute bytes, general ML values,
' 192 club records with 32 player slots each, and 6659 player name records located by a second
' pointer scan. Finally the menu items are switched to a memory-edit state.
Imports System.Text
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs only for game_choice "pes2009"; any other value skips the reading but still changes the
    ''' menus. The steps must stay in order: the handle comes first, then startaddr_bl, and every
    ''' later read depends on both.
    ''' </summary>
    Private Sub 内存读取ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 内存读取ToolStripMenuItem.Click
        ' Cleared first so that a failed attach leaves readpes False; it is set True again only
        ' after OpenProcess returns a non-zero handle.
        pessave.readpes = False
        Dim objwmi, items, item30
        Dim targetdoit As Boolean = Nothing
        ' WMI is reached late-bound through the moniker, so items is a COM collection of every
        ' running Win32_Process instance and item30's properties are resolved at run time.
        objwmi = GetObject("WinMgmts:")
        items = objwmi.InstancesOf("Win32_Process")
        Dim game As String = game_choice
        Dim pesbl_day As UInt32
        Select Case game
            Case "pes2009"
                Dim pesaddr As UInt32
                For Each item30 In items
                    ' A process matches when its Description equals process_of_game exactly; the
                    ' first match wins, and if none matches pid keeps whatever value it held
                    ' before.
                    targetdoit = item30.Description = pessave.process_of_game
                    If targetdoit = True Then
                        pessave.pid = item30.ProcessId
                        Exit For
                    End If
                Next item30
                ' Any handle left from an earlier click is closed before it is replaced, so
                ' repeated reads do not leak process handles.
                If pessave.phandle <> 0 Then CloseHandle(pessave.phandle)
                ' The access mask &H1F0FFF is passed as given; the returned handle is stored in
                ' pessave so the write-memory code can reuse it.
                pessave.phandle = OpenProcess(&H1F0FFF, vbFalse, pessave.pid)
                ' A zero handle means the process could not be opened; Exit Sub returns before any
                ' state is reset or menus are changed.
                If pessave.phandle = 0 Then
                    MsgBox("Can Not Find Game!", , "pelvoria games editor")
                    Exit Sub
                End If
                ' Set only now, after a usable handle exists; readpes True tells other code that
                ' pessave holds memory-read data rather than save-file data.
                pessave.readpes = True

                ' All pending-write flags and modify markers are zeroed so that edits chosen for
                ' an earlier source are not applied to this freshly read memory.
                pessave.writetype.blman = 0
                pessave.writetype.mlclub = 0
                pessave.writetype.mlclubplayer = 0
                pessave.writetype.hideman = 0
                pessave.writetype.pesman = 0
                pessave.writetype.rude = 0
                pessave.modifytype = ""

                ' Both list views are emptied because their rows described the previous data
                ' source.
                ListView1.Clear()
                ListView2.Clear()
                pessave.modifytype1 = ""
                pessave.openpesedit = False
                Dim i, j, k, l, n, nmm, nmmm As Short
                Dim t2, t3 As UInt32

                ' Probes one address in each 64 KiB block, i*65536 + 16752, for i from &H1000 to
                ' &H6000, that is from block base &H10000000 to &H60000000. The first block whose
                ' two consecutive 32-bit words match the constants becomes startaddr_bl. Every
                ' later BL, ML and club offset is measured from this base.
                For i = &H1000 To &H6000
                    ReadProcessMemory(pessave.phandle, i * 65536 + 16752, t2, 4, 0)
                    ReadProcessMemory(pessave.phandle, i * 65536 + 16752 + 4, t3, 4, 0)
                    ' Both words must match, which gives an 8-byte signature and makes a chance
                    ' match less likely than testing a single word.
                    If (t2 = &H3020100) And (t3 = &H7060504) Then
                        pessave.startaddr_bl = i * 65536
                        Exit For
                    End If
                Next i

                ' The six one-byte values sit at consecutive addresses, startaddr_bl - 2752512 +
                ' 35552 through +35557, and are stored raw.
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 2752512 + 35552, pessave.blman.kicking0, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 2752512 + 35553, pessave.blman.dribbling0, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 2752512 + 35554, pessave.blman.balance0, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 2752512 + 35555, pessave.blman.power0, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 2752512 + 35556, pessave.blman.speed0, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 2752512 + 35557, pessave.blman.stamina0, 1, 0)

                ' difficulty and bl_frequency are single bytes four apart below the base; the same
                ' bl_frequency byte is read again further down as ml_frequency1.
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3518883, pessave.blman.difficulty, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3518879, pessave.blman.bl_frequency, 1, 0)

                'BL 名字
                pessave.blman.name_byte = New Byte(31) {}
                ' The name is 32 bytes read one byte per call; as UTF-16 that gives 16 characters.
                ' The back name is 16 single-byte ASCII characters.
                pessave.blman.backname_byte = New Byte(15) {}
                For k = 0 To 31
                    ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 2359296 + 1400 + k, pessave.blman.name_byte(k), 1, 0)
                Next k
                ' GetString decodes the whole fixed buffer, so unused trailing zero bytes stay in
                ' the string as NUL characters.
                pessave.blman.name = Encoding.Unicode.GetString(pessave.blman.name_byte)
                For l = 0 To 15
                    ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 2359296 + 1432 + l, pessave.blman.backname_byte(l), 1, 0)
                Next l
                pessave.blman.backname = Encoding.ASCII.GetString(pessave.blman.backname_byte)
                'BL基本信息 惯用脚，身高等
                'BL个人能力数据
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 76, pessave.blman.habitual_foot1, 1, 0)
                ' Only the lowest bit of the byte is kept as the foot value.
                pessave.blman.habitual_foot = pessave.blman.habitual_foot1 Mod 2
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 77, pessave.blman.started_position1, 1, 0)
                ' The starting position is the high nibble; for example 83 (&H53) \ 16 gives 5.
                pessave.blman.started_position = pessave.blman.started_position1 \ 16
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 78, pessave.blman.attack1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 79, pessave.blman.defence1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 80, pessave.blman.balance1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 81, pessave.blman.stamina1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 82, pessave.blman.topspeed1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 83, pessave.blman.acceleration1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 84, pessave.blman.response1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 85, pessave.blman.agility1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 86, pessave.blman.dribble_accuracy1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 87, pessave.blman.dribble_speed1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 88, pessave.blman.short_pass_accuracy1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 89, pessave.blman.short_pass_speed1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 90, pessave.blman.long_pass_accuracy1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 91, pessave.blman.long_pass_speed1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 92, pessave.blman.shot_accuracy1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 93, pessave.blman.shot_power1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 94, pessave.blman.shot_technique1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 95, pessave.blman.free_kick_accuracy1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 96, pessave.blman.curling1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 97, pessave.blman.header1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 98, pessave.blman.jump1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 99, pessave.blman.team_work_ability1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 100, pessave.blman.technique1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 101, pessave.blman.aggression1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 102, pessave.blman.mentality1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 103, pessave.blman.goal_keeping_skill1, 1, 0)
                ' Offset 105 goes to fitness_weak_foot_accuracy1 and offset 104 to
                ' weak_foot_frequency_consistancy1; the two lines appear in reverse address order.
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 105, pessave.blman.fitness_weak_foot_accuracy1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 104, pessave.blman.weak_foot_frequency_consistancy1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 106, pessave.blman.specialability1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 108, pessave.blman.specialability2, 1, 0)
                'BL球员信息
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 116, pessave.blman.height1, 1, 0)
                ' Height, weight, country and age bytes lie further into the same player record,
                ' at 16428 + 117, +172 and +174 from the base.
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 117, pessave.blman.weight1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 172, pessave.blman.country, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16428 + 174, pessave.blman.age1, 1, 0)
                ' Each skill byte packs a 0–127 value in its low seven bits and a separate 0/1
                ' flag in the top bit. For example, attack1 = 200 gives attack = 200 Mod 128 = 72
                ' and gk = 200 \ 128 = 1.
                pessave.blman.attack = pessave.blman.attack1 Mod 128
                pessave.blman.gk = pessave.blman.attack1 \ 128
                pessave.blman.defence = pessave.blman.defence1 Mod 128
                pessave.blman.cwp = pessave.blman.defence1 \ 128
                pessave.blman.balance = pessave.blman.balance1 Mod 128
                pessave.blman.cb = pessave.blman.balance1 \ 128
                pessave.blman.stamina = pessave.blman.stamina1 Mod 128
                pessave.blman.sb = pessave.blman.stamina1 \ 128
                pessave.blman.topspeed = pessave.blman.topspeed1 Mod 128
                pessave.blman.dmf = pessave.blman.topspeed1 \ 128
                pessave.blman.acceleration = pessave.blman.acceleration1 Mod 128
                pessave.blman.wb = pessave.blman.acceleration1 \ 128
                pessave.blman.response = pessave.blman.response1 Mod 128
                pessave.blman.cmf = pessave.blman.response1 \ 128
                pessave.blman.agility = pessave.blman.agility1 Mod 128
                pessave.blman.smf = pessave.blman.agility1 \ 128
                pessave.blman.dribble_accuracy = pessave.blman.dribble_accuracy1 Mod 128
                pessave.blman.amf = pessave.blman.dribble_accuracy1 \ 128
                pessave.blman.dribble_speed = pessave.blman.dribble_speed1 Mod 128
                pessave.blman.wf = pessave.blman.dribble_speed1 \ 128
                pessave.blman.short_pass_accuracy = pessave.blman.short_pass_accuracy1 Mod 128
                pessave.blman.ss = pessave.blman.short_pass_accuracy1 \ 128
                pessave.blman.short_pass_speed = pessave.blman.short_pass_speed1 Mod 128
                pessave.blman.cf = pessave.blman.short_pass_speed1 \ 128
                pessave.blman.long_pass_accuracy = pessave.blman.long_pass_accuracy1 Mod 128
                pessave.blman.Penalties = pessave.blman.long_pass_accuracy1 \ 128
                pessave.blman.long_pass_speed = pessave.blman.long_pass_speed1 Mod 128
                pessave.blman.Centre = pessave.blman.long_pass_speed1 \ 128
                pessave.blman.shot_accuracy = pessave.blman.shot_accuracy1 Mod 128
                pessave.blman.Dribbling = pessave.blman.shot_accuracy1 \ 128
                pessave.blman.shot_power = pessave.blman.shot_power1 Mod 128
                pessave.blman.Tacticaldribbling = pessave.blman.shot_power1 \ 128
                pessave.blman.shot_technique = pessave.blman.shot_technique1 Mod 128
                pessave.blman.Positioning = pessave.blman.shot_technique1 \ 128
                pessave.blman.free_kick_accuracy = pessave.blman.free_kick_accuracy1 Mod 128
                pessave.blman.Reaction = pessave.blman.free_kick_accuracy1 \ 128
                pessave.blman.curling = pessave.blman.curling1 Mod 128
                pessave.blman.Playmaking = pessave.blman.curling1 \ 128
                pessave.blman.header = pessave.blman.header1 Mod 128
                pessave.blman.Passing = pessave.blman.header1 \ 128
                pessave.blman.jump = pessave.blman.jump1 Mod 128
                pessave.blman.Scoring = pessave.blman.jump1 \ 128
                pessave.blman.team_work_ability = pessave.blman.team_work_ability1 Mod 128
                pessave.blman.Scoring1_1 = pessave.blman.team_work_ability1 \ 128
                pessave.blman.technique = pessave.blman.technique1 Mod 128
                pessave.blman.Post_Player = pessave.blman.technique1 \ 128
                pessave.blman.aggression = pessave.blman.aggression1 Mod 128
                pessave.blman.Lines = pessave.blman.aggression1 \ 128
                pessave.blman.mentality = pessave.blman.mentality1 Mod 128
                pessave.blman.Middle_Shooting = pessave.blman.mentality1 \ 128
                pessave.blman.goal_keeping_skill = pessave.blman.goal_keeping_skill1 Mod 128
                pessave.blman.Side = pessave.blman.goal_keeping_skill1 \ 128
                ' These two bytes each hold three 3-bit-style fields, and each result gets +1 so
                ' stored 0–7 becomes 1–8. For fitness_weak_foot_accuracy1 = 211: 211 \ 64 = 3
                ' gives 4, 211 Mod 8 = 3 gives 4, and (211 Mod 64) \ 8 = 19 \ 8 = 2 gives 3.
                pessave.blman.fitness_weak_foot_accuracy2 = pessave.blman.fitness_weak_foot_accuracy1 \ 64 + 1
                pessave.blman.fitness = pessave.blman.fitness_weak_foot_accuracy1 Mod 8 + 1
                pessave.blman.weak_foot_accuracy = (pessave.blman.fitness_weak_foot_accuracy1 Mod 64) \ 8 + 1
                pessave.blman.weak_foot_frequency_consistancy2 = pessave.blman.weak_foot_frequency_consistancy1 Mod 8 + 1
                pessave.blman.weak_foot_frequency = (pessave.blman.weak_foot_frequency_consistancy1 Mod 64) \ 8 + 1
                pessave.blman.consistancy = pessave.blman.weak_foot_frequency_consistancy1 \ 64 + 1
                ' Height keeps the low six bits plus 148, so the range is 148–211; for example 100
                ' Mod 64 = 36 gives 184. Age keeps five bits plus 15, so 40 gives 8 + 15 = 23.
                pessave.blman.height = pessave.blman.height1 Mod 64 + 148
                pessave.blman.weight = pessave.blman.weight1 Mod 128
                pessave.blman.age = pessave.blman.age1 Mod 32 + 15
                ' Each bit of specialability1 becomes its own 0/1 flag, from bit value 1 up to
                ' 128. For example 37 (1 + 4 + 32) sets Touch_Pass, Marking and D_Line_Control and
                ' clears the rest.
                If (pessave.blman.specialability1 And 1) = 1 Then pessave.blman.Touch_Pass = 1 Else pessave.blman.Touch_Pass = 0
                If (pessave.blman.specialability1 And 2) = 2 Then pessave.blman.Outside = 1 Else pessave.blman.Outside = 0
                If (pessave.blman.specialability1 And 4) = 4 Then pessave.blman.Marking = 1 Else pessave.blman.Marking = 0
                If (pessave.blman.specialability1 And 8) = 8 Then pessave.blman.Sliding_Tackle = 1 Else pessave.blman.Sliding_Tackle = 0
                If (pessave.blman.specialability1 And 16) = 16 Then pessave.blman.Covering = 1 Else pessave.blman.Covering = 0
                If (pessave.blman.specialability1 And 32) = 32 Then pessave.blman.D_Line_Control = 1 Else pessave.blman.D_Line_Control = 0
                If (pessave.blman.specialability1 And 64) = 64 Then pessave.blman.Penalty_Stopper = 1 Else pessave.blman.Penalty_Stopper = 0
                If (pessave.blman.specialability1 And 128) = 128 Then pessave.blman.Stopper1_1 = 1 Else pessave.blman.Stopper1_1 = 0
                ' Only the top bit of specialability2 is used, so any value of 128 or more sets
                ' Long_Throw.
                If pessave.blman.specialability2 >= 128 Then pessave.blman.Long_Throw = 1 Else pessave.blman.Long_Throw = 0
                ' Unlike the base-relative reads, this one uses a fixed absolute address, which
                ' does not depend on the signature scan.
                ReadProcessMemory(pessave.phandle, &H11904CE6, pesbl_day, 1, 0)
                Dim pesver As String = vertion
                ' The two training bytes sit at fixed absolute addresses that differ by the
                ' vertion string. "1.2" and "1.3" each have their own pair, and any other string
                ' falls back to the third pair.
                If pesver = "1.2" Then
                    ReadProcessMemory(pessave.phandle, &H522513, pessave.rude.wholetraining, 1, 0)
                    ReadProcessMemory(pessave.phandle, &H522693, pessave.rude.singletraining, 1, 0)
                ElseIf pesver = "1.3" Then
                    ReadProcessMemory(pessave.phandle, &H5224D3, pessave.rude.wholetraining, 1, 0)
                    ReadProcessMemory(pessave.phandle, &H522653, pessave.rude.singletraining, 1, 0)
                Else
                    ReadProcessMemory(pessave.phandle, &H4C8DD3, pessave.rude.wholetraining, 1, 0)
                    ReadProcessMemory(pessave.phandle, &H4C8F53, pessave.rude.singletraining, 1, 0)
                End If
                ' This re-reads the byte already read as bl_frequency; Mod 8 keeps only its low
                ' three bits, so the result is 0–7.
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3518879, pessave.rude.ml_frequency1, 1, 0)
                pessave.rude.ml_frequency = pessave.rude.ml_frequency1 Mod 8
                ' mldate1 and mldate2 are adjacent bytes, mldate1 one address below mldate2.
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + -2980826 - 1, pessave.rude.mldate1, 1, 0)
                ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + -2980826, pessave.rude.mldate2, 1, 0)

                ' The team name is a fixed 48-byte buffer at startaddr_bl + 98, decoded as UTF-8,
                ' so any zero padding ends up in the string.
                pessave.rude.myteamname_byte = New Byte(47) {}
                For n = 0 To 47
                    ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 98 + n, pessave.rude.myteamname_byte(n), 1, 0)
                Next n
                pessave.rude.myteamname = Encoding.UTF8.GetString(pessave.rude.myteamname_byte)

                ' This is a fresh array of 192 clubs. Every per-club buffer, including each of the
                ' 32-slot player arrays, is allocated before that club's reads, because the loops
                ' below index into them directly.
                pessave.mlclub = New Classpessave.club1(191) {}
                For nmm = 0 To 191
                    pessave.mlclub(nmm).abbreviate_byte = New Byte(2) {}
                    pessave.mlclub(nmm).abbreviate = ""
                    pessave.mlclub(nmm).fullname_byte = New Byte(63) {}
                    pessave.mlclub(nmm).fullname = ""
                    pessave.mlclub(nmm).id0 = New UInt32(31) {}
                    pessave.mlclub(nmm).id1 = New UInt32(31) {}
                    pessave.mlclub(nmm).id = New UInt32(31) {}
                    pessave.mlclub(nmm).number = New UInt32(31) {}
                    pessave.mlclub(nmm).state = New UInt32(31) {}
                    pessave.mlclub(nmm).tire = New UInt32(31) {}
                    pessave.mlclub(nmm).physicalforce = New UInt32(31) {}
                    pessave.mlclub(nmm).compact = New UInt32(31) {}
                    pessave.mlclub(nmm).wage = New UInt32(31) {}
                    pessave.mlclub(nmm).lp0 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp1 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp2 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp3 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp4 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp5 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp6 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp7 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp8 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp9 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp10 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp11 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp12 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp13 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp14 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp15 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp16 = New UInt32(31) {}
                    pessave.mlclub(nmm).lp17 = New UInt32(31) {}
                    '球队名
                    For nmmm = 0 To 63
                        ' Club full names are 64-byte UTF-8 buffers stored 576 bytes apart,
                        ' starting at startaddr_bl + 16676; club 2's name, for example, begins at
                        ' +16676 + 1152.
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl + 16676 + (nmm) * 576 + nmmm, pessave.mlclub(nmm).fullname_byte(nmmm), 1, 0)
                    Next nmmm
                    pessave.mlclub(nmm).fullname = Encoding.UTF8.GetString(pessave.mlclub(nmm).fullname_byte)
                    ' Each club owns a 1232-byte block starting at startaddr_bl - 3498992 +
                    ' nmm*1232. The 4-byte mlmoney is at offset 0 of that block, and the player
                    ' slots below are addressed inside it.
                    ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232, pessave.mlclub(nmm).mlmoney, 4, 0)
                    ' The transfer values form a separate one-byte-per-club table, so club nmm is
                    ' at a stride of 1 rather than 1232.
                    ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 2719234 + (nmm), pessave.mlclub(nmm).transfer, 1, 0)
                    ' Slot j occupies 32 bytes at block + j*32. Each field below is a fixed offset
                    ' added to that, such as +108 for the id words, +114 for the number and +128
                    ' onward for state data.
                    For j = 0 To 31
                        'BL球员数据
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 108, pessave.mlclub(nmm).id0(j), 2, 0)
                        ' The id is split into two 2-byte halves, id0 holding the low 16 bits and
                        ' id1 the high part, and they are combined below.
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 108 + 2, pessave.mlclub(nmm).id1(j), 2, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 114, pessave.mlclub(nmm).number(j), 1, 0)
                        ' When id1 is &H100 or more, it is shifted down four bits before use. For
                        ' example id1 = &H120 gives 18, so id = id0 + 18*&H10000; a smaller id1
                        ' such as 5 gives id0 + 5*&H10000.
                        If pessave.mlclub(nmm).id1(j) >= &H100 Then
                            pessave.mlclub(nmm).id(j) = pessave.mlclub(nmm).id0(j) + (pessave.mlclub(nmm).id1(j) \ 16) * &H10000
                        Else
                            pessave.mlclub(nmm).id(j) = pessave.mlclub(nmm).id0(j) + pessave.mlclub(nmm).id1(j) * &H10000
                        End If
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 128, pessave.mlclub(nmm).state(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 129, pessave.mlclub(nmm).physicalforce(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 130, pessave.mlclub(nmm).tire(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 133, pessave.mlclub(nmm).compact(j), 1, 0)
                        ' Integer division by 4 drops the low two bits of the byte; for example 27
                        ' becomes 6.
                        pessave.mlclub(nmm).compact(j) = pessave.mlclub(nmm).compact(j) \ 4
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 136, pessave.mlclub(nmm).wage(j), 2, 0)
                        ' lp0 through lp15 come from 16 consecutive bytes at slot offsets 4–19,
                        ' and lp16 and lp17 from offsets 30 and 31.
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 4, pessave.mlclub(nmm).lp0(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 5, pessave.mlclub(nmm).lp1(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 6, pessave.mlclub(nmm).lp2(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 7, pessave.mlclub(nmm).lp3(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 8, pessave.mlclub(nmm).lp4(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 9, pessave.mlclub(nmm).lp5(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 10, pessave.mlclub(nmm).lp6(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 11, pessave.mlclub(nmm).lp7(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 12, pessave.mlclub(nmm).lp8(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 13, pessave.mlclub(nmm).lp9(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 14, pessave.mlclub(nmm).lp10(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 15, pessave.mlclub(nmm).lp11(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 16, pessave.mlclub(nmm).lp12(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 17, pessave.mlclub(nmm).lp13(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 18, pessave.mlclub(nmm).lp14(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 19, pessave.mlclub(nmm).lp15(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 30, pessave.mlclub(nmm).lp16(j), 1, 0)
                        ReadProcessMemory(pessave.phandle, pessave.startaddr_bl - 3498992 + (nmm) * 1232 + (j) * 32 + 31, pessave.mlclub(nmm).lp17(j), 1, 0)
                    Next j
                Next nmm
                ' There are 6660 player entries. Indexes 0–6658 are filled from game memory, and
                ' index 6659 is reserved for the BL player.
                pessave.mlman = New Classpessave.man1(6659) {}
                ' pessave.id is a reverse lookup from player id to mlman index, sized for ids 0
                ' through &H200000.
                pessave.id = New UInt32(2097152) {}
                ' Scans 64 KiB block bases from &H08000000 to &H18000000. A block is accepted when
                ' the 32-bit value at base + 44 equals base + 32, a self-referencing pointer that
                ' marks the start of the edit data.
                For pesaddr = &H8000000 To &H18000000 Step &H10000
                    ReadProcessMemory(pessave.phandle, pesaddr + 44, pessave.addr_pes2009editstart, 4, 0)
                    ' The value that matched is left in addr_pes2009editstart, which is then the
                    ' base of the player records below.
                    If pessave.addr_pes2009editstart = (pesaddr + 32) Then
                        Exit For
                    End If
                Next pesaddr
                Dim u As UInt32 = Nothing
                ' Player records are &HD8 (216) bytes apart. The 4-byte id is at record + 24, and
                ' the 48-byte UTF-8 name is at record + 74.
                For u = 0 To 6658
                    pessave.mlman(u).name_byte = New Byte(47) {}
                    ReadProcessMemory(pessave.phandle, pessave.addr_pes2009editstart + 24 + &HD8 * u, pessave.mlman(u).id, 4, 0)
                    ' Every record registers its index under its id, so a later duplicate id
                    ' overwrites the earlier mapping.
                    pessave.id(pessave.mlman(u).id) = u
                    For k = 0 To 47
                        ReadProcessMemory(pessave.phandle, pessave.addr_pes2009editstart + 74 + &HD8 * u + k, pessave.mlman(u).name_byte(k), 1, 0)
                    Next k
                    pessave.mlman(u).name = Encoding.UTF8.GetString(pessave.mlman(u).name_byte)
                Next u

                ' The BL player is added as the last entry with the fixed id &H1000A0. It reuses
                ' the name decoded earlier, so that read must stay above this line.
                pessave.mlman(6659).name = pessave.blman.name
                pessave.mlman(6659).id = &H1000A0
                pessave.id(&H1000A0) = 6659
        End Select

        内存写入ToolStripMenuItem.Enabled = True
        保存edit存档ToolStripMenuItem.Enabled = False
        保存BL存档ToolStripMenuItem.Enabled = False
        ' These menu states apply only after a successful attach, because a failed OpenProcess
        ' exits earlier: memory writing and the BL and ML info views are enabled, while the
        ' save-file, export/import, copy, paste and search items are disabled.
        BL信息ToolStripMenuItem.Enabled = True
        ML球队信息ToolStripMenuItem.Enabled = True
        ML其他信息ToolStripMenuItem.Enabled = True
        ML初始资金ToolStripMenuItem.Enabled = True
        BLToolStripMenuItem.Enabled = False
        显示全体球员ToolStripMenuItem.Enabled = False
        显示球队名ToolStripMenuItem.Enabled = False
        导出全体球员ToolStripMenuItem.Enabled = False
        导入全体球员ToolStripMenuItem.Enabled = False
        复制ToolStripMenuItem.Enabled = False
        粘贴ToolStripMenuItem.Enabled = False
        搜索ToolStripMenuItem.Enabled = False
    End Sub

End Class
