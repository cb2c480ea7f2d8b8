' Finds the running game process through WMI, opens it, and copies player, club and rule data out
' of its memory into the fields of pes. The "pes6" and "we2007" choices use fixed addresses and
' pointers, while the three "pes2008" choices first locate a movable base by probing memory.
' Reading turns packed bytes into display values such as ratings, height and age, but keeps each
' raw byte beside them, and it clears every writetype mark. The write handler goes the other way:
' for each group marked 1 it sends the raw bytes back at matching addresses through writeman and
' writebytes, then clears that mark. Writing relies on a's handle, located base and player counts,
' so these must be set before a write runs.
Imports System.Text

Partial Public Class Formpes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each Case follows the same order: find the process, replace the handle, clear the write
    ''' marks, then load players, rules and clubs at that game's own addresses. A change to one
    ''' game's memory layout belongs in its Case only. The write handler repeats many of the same
    ''' constants, so it must change with it.
    ''' </summary>
    Private Sub 内存读取ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 内存读取ToolStripMenuItem.Click
        ' These are late-bound WMI objects, so Description and ProcessId are resolved at run time
        ' and a misspelt property only fails when the loop runs.
        Dim wbemObjectSet, wbemObject As Object

        ' It is cleared first so that it becomes True only after OpenProcess succeeds in a Case
        ' below. Every early Exit Sub leaves it False.
        pes.readpes = False
        ' pid is found anew on each read, so a name that no process has finds no game.
        pes.pid = 0
        ' These are scratch values for the pes2008 base search. The "pes6" and "we2007" Cases
        ' leave them untouched.
        Dim zero1, zero2 As UInt32
        ' Takes one snapshot of all running processes. The matching Case then scans it for the
        ' name held in pes.process_of_game.
        wbemObjectSet = GetObject("WinMgmts:").InstancesOf("Win32_Process")

        ' A game_choice that matches none of the five strings exactly, including case and the "
        ' v1.x" suffix, reads nothing; readpes and pid stay cleared.
        Select Case game_choice

            Case "pes6"

                ' Takes the first process whose Description matches. Further instances with the
                ' same name are ignored.
                For Each wbemObject In wbemObjectSet
                    ' This comparison is case-sensitive, unlike the LCase comparisons in the other
                    ' Cases, so the name must match letter for letter here.
                    If wbemObject.Description = pes.process_of_game Then
                        pes.pid = CInt(wbemObject.ProcessId)
                        Exit For
                    End If
                Next

                ' Closes the handle left by an earlier read before replacing it, so repeated reads
                ' do not pile up open handles to the game.
                If pes.phandle <> 0 Then CloseHandle(pes.phandle)
                ' Asks for full access rights to the process. When no process matched, pid is
                ' still 0, OpenProcess fails and returns 0, and the branch below reports the game
                ' as missing.
                pes.phandle = OpenProcess(&H1F0FFF, 0, pes.pid)
                ' A zero handle also results when the process exists but access is refused. That
                ' case shows the same message and ends the read before any memory is touched.
                If pes.phandle = 0 Then
                    MsgBox("Can Not Find Game!", , "pelvoria games editor")
                    Exit Sub
                Else
                    pes.readpes = True
                End If
                '重置修改pes_club状态
                pes.writetype.club = &H0
                '重置修改pes_club_member状态
                pes.writetype.club_member = &H0
                '重置修改hideman状态
                pes.writetype.hideman = &H0
                '重置修改pesman状态
                pes.writetype.pesman = &H0
                '重置修改rude状态
                pes.writetype.rude = &H0
                ' With all five marks at 0 and modifytype empty, nothing from an earlier session
                ' is pending. A group is written again only after an edit sets its mark back to 1.
                pes.modifytype = ""

                '读取的地址
                ReadProcessMemory(pes.phandle, 18030584, pes.addr_pesman_name, 4, 0)
                ' Two pointers come from fixed addresses: the name table base just above and the
                ' ability table base here. Every player address below is computed from these two
                ' values, so both must be read before the player loops run.
                ReadProcessMemory(pes.phandle, 17005400, pes.addr_pesman_ability, 4, 0)
                ' Walks up to 5001 old-player slots and stops at the first slot with an empty
                ' name, storing its index in noofoldman. If all 5001 slots carry names, noofoldman
                ' is not assigned on this read.
                For i As Int16 = 0 To 5000
                    ' Each slot's text is rebuilt from an empty string, so no characters from a
                    ' previous read survive.
                    pes.oldman(i).name = ""
                    ' Each name has room for sixteen UTF-16 code units, one array element each.
                    ReDim pes.oldman(i).name_unicode(15)
                    For j As Int16 = 0 To 15
                        ' Name records lie 124 bytes apart. Old players start 18848 + 4104 bytes
                        ' past the name base, and each character takes 2 bytes. Example: slot 2,
                        ' character 3 is at base + 22952 + 248 + 6 = base + 23206.
                        ReadProcessMemory(pes.phandle, pes.addr_pesman_name + 18848 + 4104 + 124 * i + 2 * j, pes.oldman(i).name_unicode(j), 2, 0)
                        ' The first zero code unit ends the name. A name that fills all 16 units
                        ' has no terminator and is kept whole.
                        If pes.oldman(i).name_unicode(j) <> 0 Then
                            ' ChrW turns each code unit into one character. A character outside
                            ' the basic plane arrives as two units and stays as two characters.
                            pes.oldman(i).name = pes.oldman(i).name & ChrW(pes.oldman(i).name_unicode(j))
                        Else
                            Exit For
                        End If
                    Next
                    ' An empty name marks the end of the table, so this slot's ratings are never
                    ' read.
                    If pes.oldman(i).name = "" Then
                        ' Indexes start at 0, so the index of the first empty slot is also the
                        ' number of named players. Example: if slot 37 is empty, noofoldman is 37
                        ' and the write handler later writes slots 0 to 36.
                        pes.noofoldman = i
                        Exit For
                    End If

                    ' Ability records lie 72 bytes apart, and the 26 one-byte ratings sit at +74
                    ' through +99. Each rating keeps only its low 7 bits. The raw byte stays in
                    ' the *1 field, because writeman writes only the raw fields back. Example: raw
                    ' 200 gives 200 Mod 128 = 72.
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 74 + 72 * i, pes.oldman(i).attack1, 1, 0)
                    pes.oldman(i).attack = pes.oldman(i).attack1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 75 + 72 * i, pes.oldman(i).defence1, 1, 0)
                    pes.oldman(i).defence = pes.oldman(i).defence1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 76 + 72 * i, pes.oldman(i).balance1, 1, 0)
                    pes.oldman(i).balance = pes.oldman(i).balance1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 77 + 72 * i, pes.oldman(i).stamina1, 1, 0)
                    pes.oldman(i).stamina = pes.oldman(i).stamina1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 78 + 72 * i, pes.oldman(i).topspeed1, 1, 0)
                    pes.oldman(i).topspeed = pes.oldman(i).topspeed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 79 + 72 * i, pes.oldman(i).acceleration1, 1, 0)
                    pes.oldman(i).acceleration = pes.oldman(i).acceleration1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 80 + 72 * i, pes.oldman(i).response1, 1, 0)
                    pes.oldman(i).response = pes.oldman(i).response1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 81 + 72 * i, pes.oldman(i).agility1, 1, 0)
                    pes.oldman(i).agility = pes.oldman(i).agility1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 82 + 72 * i, pes.oldman(i).dribble_accuracy1, 1, 0)
                    pes.oldman(i).dribble_accuracy = pes.oldman(i).dribble_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 83 + 72 * i, pes.oldman(i).dribble_speed1, 1, 0)
                    pes.oldman(i).dribble_speed = pes.oldman(i).dribble_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 84 + 72 * i, pes.oldman(i).short_pass_accuracy1, 1, 0)
                    pes.oldman(i).short_pass_accuracy = pes.oldman(i).short_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 85 + 72 * i, pes.oldman(i).short_pass_speed1, 1, 0)
                    pes.oldman(i).short_pass_speed = pes.oldman(i).short_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 86 + 72 * i, pes.oldman(i).long_pass_accuracy1, 1, 0)
                    pes.oldman(i).long_pass_accuracy = pes.oldman(i).long_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 87 + 72 * i, pes.oldman(i).long_pass_speed1, 1, 0)
                    pes.oldman(i).long_pass_speed = pes.oldman(i).long_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 88 + 72 * i, pes.oldman(i).shot_accuracy1, 1, 0)
                    pes.oldman(i).shot_accuracy = pes.oldman(i).shot_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 89 + 72 * i, pes.oldman(i).shot_power1, 1, 0)
                    pes.oldman(i).shot_power = pes.oldman(i).shot_power1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 90 + 72 * i, pes.oldman(i).shot_technique1, 1, 0)
                    pes.oldman(i).shot_technique = pes.oldman(i).shot_technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 91 + 72 * i, pes.oldman(i).free_kick_accuracy1, 1, 0)
                    pes.oldman(i).free_kick_accuracy = pes.oldman(i).free_kick_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 92 + 72 * i, pes.oldman(i).curling1, 1, 0)
                    pes.oldman(i).curling = pes.oldman(i).curling1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 93 + 72 * i, pes.oldman(i).header1, 1, 0)
                    pes.oldman(i).header = pes.oldman(i).header1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 94 + 72 * i, pes.oldman(i).jump1, 1, 0)
                    pes.oldman(i).jump = pes.oldman(i).jump1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 95 + 72 * i, pes.oldman(i).team_work_ability1, 1, 0)
                    pes.oldman(i).team_work_ability = pes.oldman(i).team_work_ability1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 96 + 72 * i, pes.oldman(i).technique1, 1, 0)
                    pes.oldman(i).technique = pes.oldman(i).technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 97 + 72 * i, pes.oldman(i).aggression1, 1, 0)
                    pes.oldman(i).aggression = pes.oldman(i).aggression1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 98 + 72 * i, pes.oldman(i).mentality1, 1, 0)
                    pes.oldman(i).mentality = pes.oldman(i).mentality1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 99 + 72 * i, pes.oldman(i).goal_keeping_skill1, 1, 0)
                    pes.oldman(i).goal_keeping_skill = pes.oldman(i).goal_keeping_skill1 Mod (2 ^ 7)
                    ' The bytes at +100 and +101 are kept raw, and nothing is decoded from them
                    ' here. The "we2007" Case reads the same two bytes in the opposite order.
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 100 + 72 * i, pes.oldman(i).fitness_weak_foot_accuracy1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 101 + 72 * i, pes.oldman(i).weak_foot_frequency_consistancy1, 1, 0)
                    ' grow is stored raw, with no conversion.
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 106 + 72 * i, pes.oldman(i).grow, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 108 + 72 * i, pes.oldman(i).height1, 1, 0)
                    ' Height is the low 6 bits plus 148, which gives a range of 148 to 211.
                    ' Example: raw 97 → 97 Mod 64 = 33 → 181.
                    pes.oldman(i).height = pes.oldman(i).height1 Mod (2 ^ 6) + 148
                    ' Country and age are read at +132 and +133. The write handler passes 132 to
                    ' writeman as its c argument for these games, so the two offsets must stay in
                    ' step.
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 132 + 72 * i, pes.oldman(i).country, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 133 + 72 * i, pes.oldman(i).age1, 1, 0)
                    ' Age takes the low 6 bits, halves them with integer division and adds 15,
                    ' which gives 15 to 46. Example: raw 45 → 45 Mod 64 = 45 → 45 \ 2 = 22 → 37.
                    pes.oldman(i).age = (pes.oldman(i).age1 Mod (2 ^ 6)) \ 2 + 15
                    ' The two special-ability bytes at +102 and +104 are kept raw. writeman writes
                    ' them back at the same offsets.
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 102 + 72 * i, pes.oldman(i).specialability1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 104 + 72 * i, pes.oldman(i).specialability2, 1, 0)
                Next

                ' Reads at most 32 new players with the same field layout as old players. The
                ' first empty name sets noofnewman and ends the loop. If all 32 slots carry names,
                ' noofnewman is not assigned.
                For i As Int16 = 0 To 31
                    pes.newman(i).name = ""
                    ReDim pes.newman(i).name_unicode(15)
                    For j As Int16 = 0 To 15
                        ' New-player names start 18848 bytes past the name base, 4104 bytes before
                        ' the old-player names, with the same 124-byte stride.
                        ReadProcessMemory(pes.phandle, pes.addr_pesman_name + 18848 + 124 * i + 2 * j, pes.newman(i).name_unicode(j), 2, 0)
                        If pes.newman(i).name_unicode(j) <> 0 Then
                            pes.newman(i).name = pes.newman(i).name & ChrW(pes.newman(i).name_unicode(j))

                        Else
                            Exit For
                        End If
                    Next
                    If pes.newman(i).name = "" Then
                        ' As with old players, the index of the empty slot doubles as the count
                        ' the write handler loops over.
                        pes.noofnewman = i
                        Exit For
                    End If
                    ' New-player ability records start 359928 bytes past the ability base, which
                    ' is 72 × 4999. After that they use the same +74 rating offsets and 72-byte
                    ' stride. Example: new player 1's attack byte is at base + 359928 + 74 + 72 =
                    ' base + 360074.
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 74 + 72 * i, pes.newman(i).attack1, 1, 0)
                    pes.newman(i).attack = pes.newman(i).attack1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 75 + 72 * i, pes.newman(i).defence1, 1, 0)
                    pes.newman(i).defence = pes.newman(i).defence1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 76 + 72 * i, pes.newman(i).balance1, 1, 0)
                    pes.newman(i).balance = pes.newman(i).balance1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 77 + 72 * i, pes.newman(i).stamina1, 1, 0)
                    pes.newman(i).stamina = pes.newman(i).stamina1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 78 + 72 * i, pes.newman(i).topspeed1, 1, 0)
                    pes.newman(i).topspeed = pes.newman(i).topspeed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 79 + 72 * i, pes.newman(i).acceleration1, 1, 0)
                    pes.newman(i).acceleration = pes.newman(i).acceleration1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 80 + 72 * i, pes.newman(i).response1, 1, 0)
                    pes.newman(i).response = pes.newman(i).response1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 81 + 72 * i, pes.newman(i).agility1, 1, 0)
                    pes.newman(i).agility = pes.newman(i).agility1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 82 + 72 * i, pes.newman(i).dribble_accuracy1, 1, 0)
                    pes.newman(i).dribble_accuracy = pes.newman(i).dribble_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 83 + 72 * i, pes.newman(i).dribble_speed1, 1, 0)
                    pes.newman(i).dribble_speed = pes.newman(i).dribble_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 84 + 72 * i, pes.newman(i).short_pass_accuracy1, 1, 0)
                    pes.newman(i).short_pass_accuracy = pes.newman(i).short_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 85 + 72 * i, pes.newman(i).short_pass_speed1, 1, 0)
                    pes.newman(i).short_pass_speed = pes.newman(i).short_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 86 + 72 * i, pes.newman(i).long_pass_accuracy1, 1, 0)
                    pes.newman(i).long_pass_accuracy = pes.newman(i).long_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 87 + 72 * i, pes.newman(i).long_pass_speed1, 1, 0)
                    pes.newman(i).long_pass_speed = pes.newman(i).long_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 88 + 72 * i, pes.newman(i).shot_accuracy1, 1, 0)
                    pes.newman(i).shot_accuracy = pes.newman(i).shot_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 89 + 72 * i, pes.newman(i).shot_power1, 1, 0)
                    pes.newman(i).shot_power = pes.newman(i).shot_power1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 90 + 72 * i, pes.newman(i).shot_technique1, 1, 0)
                    pes.newman(i).shot_technique = pes.newman(i).shot_technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 91 + 72 * i, pes.newman(i).free_kick_accuracy1, 1, 0)
                    pes.newman(i).free_kick_accuracy = pes.newman(i).free_kick_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 92 + 72 * i, pes.newman(i).curling1, 1, 0)
                    pes.newman(i).curling = pes.newman(i).curling1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 93 + 72 * i, pes.newman(i).header1, 1, 0)
                    pes.newman(i).header = pes.newman(i).header1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 94 + 72 * i, pes.newman(i).jump1, 1, 0)
                    pes.newman(i).jump = pes.newman(i).jump1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 95 + 72 * i, pes.newman(i).team_work_ability1, 1, 0)
                    pes.newman(i).team_work_ability = pes.newman(i).team_work_ability1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 96 + 72 * i, pes.newman(i).technique1, 1, 0)
                    pes.newman(i).technique = pes.newman(i).technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 97 + 72 * i, pes.newman(i).aggression1, 1, 0)
                    pes.newman(i).aggression = pes.newman(i).aggression1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 98 + 72 * i, pes.newman(i).mentality1, 1, 0)
                    pes.newman(i).mentality = pes.newman(i).mentality1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 99 + 72 * i, pes.newman(i).goal_keeping_skill1, 1, 0)
                    pes.newman(i).goal_keeping_skill = pes.newman(i).goal_keeping_skill1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 100 + 72 * i, pes.newman(i).fitness_weak_foot_accuracy1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 101 + 72 * i, pes.newman(i).weak_foot_frequency_consistancy1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 106 + 72 * i, pes.newman(i).grow, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 108 + 72 * i, pes.newman(i).height1, 1, 0)
                    pes.newman(i).height = pes.newman(i).height1 Mod (2 ^ 6) + 148
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 132 + 72 * i, pes.newman(i).country, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 133 + 72 * i, pes.newman(i).age1, 1, 0)
                    pes.newman(i).age = (pes.newman(i).age1 Mod (2 ^ 6)) \ 2 + 15
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 102 + 72 * i, pes.newman(i).specialability1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 104 + 72 * i, pes.newman(i).specialability2, 1, 0)
                Next

                ' These are single-byte rule values at fixed addresses: the substitution limit and
                ' the two training values. The write handler writes these three back; the mldate
                ' bytes are only read.
                ReadProcessMemory(pes.phandle, 7043246, pes.rude.maxnumberofsubstitution, 1, 0)
                ReadProcessMemory(pes.phandle, 6878995, pes.rude.wholetraining, 1, 0)
                ReadProcessMemory(pes.phandle, 6879316, pes.rude.singletraining, 1, 0)
                ' mldate2 sits one byte above mldate1, and both are stored raw.
                ReadProcessMemory(pes.phandle, 63584820, pes.rude.mldate2, 1, 0)
                ReadProcessMemory(pes.phandle, 63584819, pes.rude.mldate1, 1, 0)
                ' controlclub is three single-byte characters read one by one with no terminator
                ' check. It therefore always has length 3, and a zero byte becomes Chr(0) inside
                ' it.
                ReDim pes.rude.controlclub_unicode(2)
                pes.rude.controlclub = ""
                For i As Int16 = 0 To 2
                    ReadProcessMemory(pes.phandle, 64310086 + i, pes.rude.controlclub_unicode(i), 1, 0)
                    ' Chr maps each byte through the system's ANSI code page, so bytes above 127
                    ' may show differently on machines with different locales.
                    pes.rude.controlclub = pes.rude.controlclub & Chr(pes.rude.controlclub_unicode(i))
                Next

                ' There are 80 clubs, each a 1236-byte record. Every per-club array is re-created
                ' here, which discards values from an earlier read. fullname_unicode is sized but
                ' not filled for this game.
                For i As Int16 = 0 To 79
                    ReDim pes.club(i).abbreviate_unicode(2)
                    pes.club(i).abbreviate = ""
                    ReDim pes.club(i).fullname_unicode(31)
                    ReDim pes.club(i).id(31)
                    ReDim pes.club(i).state(31)
                    ReDim pes.club(i).nameofstate(31)
                    ReDim pes.club(i).tire(31)
                    ReDim pes.club(i).physicalforce(31)
                    ReDim pes.club(i).compact(31)
                    ReDim pes.club(i).wage(31)

                    ' The 4-byte money field starts each club record. Example: club 3's money is
                    ' at 63761820 + 3 × 1236 = 63765528.
                    ReadProcessMemory(pes.phandle, 63761820 + 1236 * i, pes.club(i).mlmoney, 4, 0)

                    ' The abbreviation is three bytes, 26 bytes into the record. It becomes a
                    ' fixed three-character string in the same way as controlclub.
                    For j As Int16 = 0 To 2
                        ReadProcessMemory(pes.phandle, 63761846 + 1236 * i + j, pes.club(i).abbreviate_unicode(j), 1, 0)
                        pes.club(i).abbreviate = pes.club(i).abbreviate & Chr(pes.club(i).abbreviate_unicode(j))
                    Next

                    ' Transfer counts are one byte per club in a separate contiguous table, so
                    ' club i's count is at the table start + i.
                    ReadProcessMemory(pes.phandle, 63754776 + i, pes.club(i).numberoftransfer, 1, 0)

                    ' Each club has 32 member slots of 22 bytes, starting 432 bytes into the
                    ' record: a 2-byte id, then state at +12, physical force at +13, tire at +14,
                    ' compact at +17 and a 2-byte wage at +18. The write handler uses the same
                    ' offsets with its o set to 0.
                    For j As Int16 = 0 To 31
                        ' Example: club 0, slot 1's id is at 63762252 + 22 = 63762274.
                        ReadProcessMemory(pes.phandle, 63762252 + 1236 * i + 22 * j, pes.club(i).id(j), 2, 0)
                        ReadProcessMemory(pes.phandle, 63762264 + 1236 * i + 22 * j, pes.club(i).state(j), 1, 0)
                        ' nameofstate keeps the low 4 bits of state. Example: raw 53 → 53 Mod 16 =
                        ' 5, while the upper bits remain only in state.
                        pes.club(i).nameofstate(j) = pes.club(i).state(j) Mod (2 ^ 4)
                        ReadProcessMemory(pes.phandle, 63762265 + 1236 * i + 22 * j, pes.club(i).physicalforce(j), 1, 0)
                        ReadProcessMemory(pes.phandle, 63762266 + 1236 * i + 22 * j, pes.club(i).tire(j), 1, 0)
                        ReadProcessMemory(pes.phandle, 63762269 + 1236 * i + 22 * j, pes.club(i).compact(j), 1, 0)
                        ' wage is read as 2 bytes; the other member fields take 1 byte each.
                        ReadProcessMemory(pes.phandle, 63762270 + 1236 * i + 22 * j, pes.club(i).wage(j), 2, 0)

                    Next
                Next
            ' Follows the same sequence as "pes6" with this game's addresses. The differences from
            ' "pes6" are noted where they occur.
            Case "we2007"
                For Each wbemObject In wbemObjectSet
                    ' This is a case-insensitive match on the process name, as in the pes2008
                    ' Cases.
                    If LCase(wbemObject.Description) = LCase(pes.process_of_game) Then
                        pes.pid = CInt(wbemObject.ProcessId)
                        Exit For
                    End If
                Next

                If pes.phandle <> 0 Then CloseHandle(pes.phandle)
                pes.phandle = OpenProcess(&H1F0FFF, 0, pes.pid)
                If pes.phandle = 0 Then
                    MsgBox("Can Not Find Game!", , "pelvoria games editor")
                    Exit Sub
                Else
                    pes.readpes = True
                End If
                '重置修改pes_club状态
                pes.writetype.club = &H0
                '重置修改pes_club_member状态
                pes.writetype.club_member = &H0
                '重置修改hideman状态
                pes.writetype.hideman = &H0
                '重置修改pesman状态
                pes.writetype.pesman = &H0
                '重置修改rude状态
                pes.writetype.rude = &H0
                pes.modifytype = ""

                '读取的地址
                ReadProcessMemory(pes.phandle, 18008704, pes.addr_pesman_name, 4, 0)
                ' These are fixed pointers to this game's name and ability bases. The offsets
                ' computed from them match the "pes6" layout.
                ReadProcessMemory(pes.phandle, 16981848, pes.addr_pesman_ability, 4, 0)
                For i As Int16 = 0 To 5000
                    pes.oldman(i).name = ""
                    ReDim pes.oldman(i).name_unicode(15)
                    For j As Int16 = 0 To 15
                        ReadProcessMemory(pes.phandle, pes.addr_pesman_name + 18848 + 4104 + 124 * i + 2 * j, pes.oldman(i).name_unicode(j), 2, 0)
                        If pes.oldman(i).name_unicode(j) <> 0 Then
                            pes.oldman(i).name = pes.oldman(i).name & ChrW(pes.oldman(i).name_unicode(j))
                        Else
                            ' Up to index 4000, a zero code unit does not end the name. The loop
                            ' reads all 16 units and appends only the non-zero ones, so any
                            ' characters after a zero are joined onto the name.
                            If i > 4000 Then
                                Exit For
                            End If
                        End If

                    Next
                    ' The i > 4000 test lets empty slots among the first 4001 pass, and their
                    ' ratings are still read. Past index 4000, an empty name is the end marker and
                    ' its index becomes noofoldman. If no slot after 4000 is empty, noofoldman is
                    ' not assigned.
                    If pes.oldman(i).name = "" And i > 4000 Then
                        pes.noofoldman = i
                        Exit For
                    End If

                    ' Ratings use the same +74 to +99 offsets and 7-bit rule as in "pes6".
                    ' Example: raw 128 reads as 0.
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 74 + 72 * i, pes.oldman(i).attack1, 1, 0)
                    pes.oldman(i).attack = pes.oldman(i).attack1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 75 + 72 * i, pes.oldman(i).defence1, 1, 0)
                    pes.oldman(i).defence = pes.oldman(i).defence1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 76 + 72 * i, pes.oldman(i).balance1, 1, 0)
                    pes.oldman(i).balance = pes.oldman(i).balance1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 77 + 72 * i, pes.oldman(i).stamina1, 1, 0)
                    pes.oldman(i).stamina = pes.oldman(i).stamina1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 78 + 72 * i, pes.oldman(i).topspeed1, 1, 0)
                    pes.oldman(i).topspeed = pes.oldman(i).topspeed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 79 + 72 * i, pes.oldman(i).acceleration1, 1, 0)
                    pes.oldman(i).acceleration = pes.oldman(i).acceleration1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 80 + 72 * i, pes.oldman(i).response1, 1, 0)
                    pes.oldman(i).response = pes.oldman(i).response1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 81 + 72 * i, pes.oldman(i).agility1, 1, 0)
                    pes.oldman(i).agility = pes.oldman(i).agility1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 82 + 72 * i, pes.oldman(i).dribble_accuracy1, 1, 0)
                    pes.oldman(i).dribble_accuracy = pes.oldman(i).dribble_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 83 + 72 * i, pes.oldman(i).dribble_speed1, 1, 0)
                    pes.oldman(i).dribble_speed = pes.oldman(i).dribble_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 84 + 72 * i, pes.oldman(i).short_pass_accuracy1, 1, 0)
                    pes.oldman(i).short_pass_accuracy = pes.oldman(i).short_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 85 + 72 * i, pes.oldman(i).short_pass_speed1, 1, 0)
                    pes.oldman(i).short_pass_speed = pes.oldman(i).short_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 86 + 72 * i, pes.oldman(i).long_pass_accuracy1, 1, 0)
                    pes.oldman(i).long_pass_accuracy = pes.oldman(i).long_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 87 + 72 * i, pes.oldman(i).long_pass_speed1, 1, 0)
                    pes.oldman(i).long_pass_speed = pes.oldman(i).long_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 88 + 72 * i, pes.oldman(i).shot_accuracy1, 1, 0)
                    pes.oldman(i).shot_accuracy = pes.oldman(i).shot_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 89 + 72 * i, pes.oldman(i).shot_power1, 1, 0)
                    pes.oldman(i).shot_power = pes.oldman(i).shot_power1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 90 + 72 * i, pes.oldman(i).shot_technique1, 1, 0)
                    pes.oldman(i).shot_technique = pes.oldman(i).shot_technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 91 + 72 * i, pes.oldman(i).free_kick_accuracy1, 1, 0)
                    pes.oldman(i).free_kick_accuracy = pes.oldman(i).free_kick_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 92 + 72 * i, pes.oldman(i).curling1, 1, 0)
                    pes.oldman(i).curling = pes.oldman(i).curling1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 93 + 72 * i, pes.oldman(i).header1, 1, 0)
                    pes.oldman(i).header = pes.oldman(i).header1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 94 + 72 * i, pes.oldman(i).jump1, 1, 0)
                    pes.oldman(i).jump = pes.oldman(i).jump1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 95 + 72 * i, pes.oldman(i).team_work_ability1, 1, 0)
                    pes.oldman(i).team_work_ability = pes.oldman(i).team_work_ability1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 96 + 72 * i, pes.oldman(i).technique1, 1, 0)
                    pes.oldman(i).technique = pes.oldman(i).technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 97 + 72 * i, pes.oldman(i).aggression1, 1, 0)
                    pes.oldman(i).aggression = pes.oldman(i).aggression1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 98 + 72 * i, pes.oldman(i).mentality1, 1, 0)
                    pes.oldman(i).mentality = pes.oldman(i).mentality1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 99 + 72 * i, pes.oldman(i).goal_keeping_skill1, 1, 0)
                    pes.oldman(i).goal_keeping_skill = pes.oldman(i).goal_keeping_skill1 Mod (2 ^ 7)
                    ' The two packed bytes are swapped relative to "pes6":
                    ' fitness_weak_foot_accuracy1 comes from +101 and
                    ' weak_foot_frequency_consistancy1 from +100. This is why the write handler
                    ' passes swap = True for "we2007".
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 101 + 72 * i, pes.oldman(i).fitness_weak_foot_accuracy1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 100 + 72 * i, pes.oldman(i).weak_foot_frequency_consistancy1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 106 + 72 * i, pes.oldman(i).grow, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 108 + 72 * i, pes.oldman(i).height1, 1, 0)
                    ' Example: raw 64 has none of its low 6 bits set, so height reads as 148.
                    pes.oldman(i).height = pes.oldman(i).height1 Mod (2 ^ 6) + 148
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 132 + 72 * i, pes.oldman(i).country, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 133 + 72 * i, pes.oldman(i).age1, 1, 0)
                    ' Example: raw 64 → 0 \ 2 + 15 = 15, the lowest age this rule gives.
                    pes.oldman(i).age = (pes.oldman(i).age1 Mod (2 ^ 6)) \ 2 + 15
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 102 + 72 * i, pes.oldman(i).specialability1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 104 + 72 * i, pes.oldman(i).specialability2, 1, 0)

                Next

                ' New players follow the "pes6" rule exactly: the first empty name ends the list,
                ' with no index threshold.
                For i As Int16 = 0 To 31
                    pes.newman(i).name = ""
                    ReDim pes.newman(i).name_unicode(15)
                    For j As Int16 = 0 To 15
                        ReadProcessMemory(pes.phandle, pes.addr_pesman_name + 18848 + 124 * i + 2 * j, pes.newman(i).name_unicode(j), 2, 0)
                        If pes.newman(i).name_unicode(j) <> 0 Then
                            pes.newman(i).name = pes.newman(i).name & ChrW(pes.newman(i).name_unicode(j))

                        Else
                            Exit For
                        End If
                    Next
                    If pes.newman(i).name = "" Then
                        pes.noofnewman = i
                        Exit For
                    End If
                    ' Example: new player 0's attack byte is at ability base + 359928 + 74 = base
                    ' + 360002.
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 74 + 72 * i, pes.newman(i).attack1, 1, 0)
                    pes.newman(i).attack = pes.newman(i).attack1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 75 + 72 * i, pes.newman(i).defence1, 1, 0)
                    pes.newman(i).defence = pes.newman(i).defence1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 76 + 72 * i, pes.newman(i).balance1, 1, 0)
                    pes.newman(i).balance = pes.newman(i).balance1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 77 + 72 * i, pes.newman(i).stamina1, 1, 0)
                    pes.newman(i).stamina = pes.newman(i).stamina1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 78 + 72 * i, pes.newman(i).topspeed1, 1, 0)
                    pes.newman(i).topspeed = pes.newman(i).topspeed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 79 + 72 * i, pes.newman(i).acceleration1, 1, 0)
                    pes.newman(i).acceleration = pes.newman(i).acceleration1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 80 + 72 * i, pes.newman(i).response1, 1, 0)
                    pes.newman(i).response = pes.newman(i).response1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 81 + 72 * i, pes.newman(i).agility1, 1, 0)
                    pes.newman(i).agility = pes.newman(i).agility1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 82 + 72 * i, pes.newman(i).dribble_accuracy1, 1, 0)
                    pes.newman(i).dribble_accuracy = pes.newman(i).dribble_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 83 + 72 * i, pes.newman(i).dribble_speed1, 1, 0)
                    pes.newman(i).dribble_speed = pes.newman(i).dribble_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 84 + 72 * i, pes.newman(i).short_pass_accuracy1, 1, 0)
                    pes.newman(i).short_pass_accuracy = pes.newman(i).short_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 85 + 72 * i, pes.newman(i).short_pass_speed1, 1, 0)
                    pes.newman(i).short_pass_speed = pes.newman(i).short_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 86 + 72 * i, pes.newman(i).long_pass_accuracy1, 1, 0)
                    pes.newman(i).long_pass_accuracy = pes.newman(i).long_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 87 + 72 * i, pes.newman(i).long_pass_speed1, 1, 0)
                    pes.newman(i).long_pass_speed = pes.newman(i).long_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 88 + 72 * i, pes.newman(i).shot_accuracy1, 1, 0)
                    pes.newman(i).shot_accuracy = pes.newman(i).shot_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 89 + 72 * i, pes.newman(i).shot_power1, 1, 0)
                    pes.newman(i).shot_power = pes.newman(i).shot_power1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 90 + 72 * i, pes.newman(i).shot_technique1, 1, 0)
                    pes.newman(i).shot_technique = pes.newman(i).shot_technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 91 + 72 * i, pes.newman(i).free_kick_accuracy1, 1, 0)
                    pes.newman(i).free_kick_accuracy = pes.newman(i).free_kick_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 92 + 72 * i, pes.newman(i).curling1, 1, 0)
                    pes.newman(i).curling = pes.newman(i).curling1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 93 + 72 * i, pes.newman(i).header1, 1, 0)
                    pes.newman(i).header = pes.newman(i).header1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 94 + 72 * i, pes.newman(i).jump1, 1, 0)
                    pes.newman(i).jump = pes.newman(i).jump1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 95 + 72 * i, pes.newman(i).team_work_ability1, 1, 0)
                    pes.newman(i).team_work_ability = pes.newman(i).team_work_ability1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 96 + 72 * i, pes.newman(i).technique1, 1, 0)
                    pes.newman(i).technique = pes.newman(i).technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 97 + 72 * i, pes.newman(i).aggression1, 1, 0)
                    pes.newman(i).aggression = pes.newman(i).aggression1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 98 + 72 * i, pes.newman(i).mentality1, 1, 0)
                    pes.newman(i).mentality = pes.newman(i).mentality1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 99 + 72 * i, pes.newman(i).goal_keeping_skill1, 1, 0)
                    pes.newman(i).goal_keeping_skill = pes.newman(i).goal_keeping_skill1 Mod (2 ^ 7)
                    ' The packed pair is read in the same swapped order for new players.
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 101 + 72 * i, pes.newman(i).fitness_weak_foot_accuracy1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 100 + 72 * i, pes.newman(i).weak_foot_frequency_consistancy1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 106 + 72 * i, pes.newman(i).grow, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 108 + 72 * i, pes.newman(i).height1, 1, 0)
                    pes.newman(i).height = pes.newman(i).height1 Mod (2 ^ 6) + 148
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 132 + 72 * i, pes.newman(i).country, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 133 + 72 * i, pes.newman(i).age1, 1, 0)
                    pes.newman(i).age = (pes.newman(i).age1 Mod (2 ^ 6)) \ 2 + 15
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 102 + 72 * i, pes.newman(i).specialability1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pesman_ability + 359928 + 104 + 72 * i, pes.newman(i).specialability2, 1, 0)


                Next

                ' The rule bytes for this game. The substitution address is 96 lower and the
                ' training addresses 16 higher than in "pes6".
                ReadProcessMemory(pes.phandle, 7043150, pes.rude.maxnumberofsubstitution, 1, 0)
                ReadProcessMemory(pes.phandle, 6879011, pes.rude.wholetraining, 1, 0)
                ReadProcessMemory(pes.phandle, 6879332, pes.rude.singletraining, 1, 0)
                ' Every mldate, controlclub, club, transfer and member address in this Case is
                ' exactly 21888 lower than its "pes6" counterpart.
                ReadProcessMemory(pes.phandle, 63562932, pes.rude.mldate2, 1, 0)
                ReadProcessMemory(pes.phandle, 63562931, pes.rude.mldate1, 1, 0)
                ReDim pes.rude.controlclub_unicode(2)
                pes.rude.controlclub = ""
                For i As Int16 = 0 To 2
                    ' controlclub is at this game's address and decoded in the same three-byte
                    ' way.
                    ReadProcessMemory(pes.phandle, 64288198 + i, pes.rude.controlclub_unicode(i), 1, 0)
                    pes.rude.controlclub = pes.rude.controlclub & Chr(pes.rude.controlclub_unicode(i))
                Next

                ' Same 80 club records of 1236 bytes and 22-byte member slots as "pes6", shifted
                ' by the 21888-byte difference.
                For i As Int16 = 0 To 79
                    ReDim pes.club(i).abbreviate_unicode(2)
                    pes.club(i).abbreviate = ""
                    ReDim pes.club(i).fullname_unicode(31)
                    ReDim pes.club(i).id(31)
                    ReDim pes.club(i).state(31)
                    ReDim pes.club(i).nameofstate(31)
                    ReDim pes.club(i).tire(31)
                    ReDim pes.club(i).physicalforce(31)
                    ReDim pes.club(i).compact(31)
                    ReDim pes.club(i).wage(31)

                    ' Example: club 10's money is at 63739932 + 12360 = 63752292.
                    ReadProcessMemory(pes.phandle, 63739932 + 1236 * i, pes.club(i).mlmoney, 4, 0)

                    For j As Int16 = 0 To 2
                        ReadProcessMemory(pes.phandle, 63739958 + 1236 * i + j, pes.club(i).abbreviate_unicode(j), 1, 0)
                        pes.club(i).abbreviate = pes.club(i).abbreviate & Chr(pes.club(i).abbreviate_unicode(j))
                    Next

                    ReadProcessMemory(pes.phandle, 63732888 + i, pes.club(i).numberoftransfer, 1, 0)

                    For j As Int16 = 0 To 31
                        ' Member j of club i starts at 63740364 + 1236 × i + 22 × j. The field
                        ' offsets after that match "pes6".
                        ReadProcessMemory(pes.phandle, 63740364 + 1236 * i + 22 * j, pes.club(i).id(j), 2, 0)
                        ReadProcessMemory(pes.phandle, 63740376 + 1236 * i + 22 * j, pes.club(i).state(j), 1, 0)
                        pes.club(i).nameofstate(j) = pes.club(i).state(j) Mod (2 ^ 4)
                        ReadProcessMemory(pes.phandle, 63740377 + 1236 * i + 22 * j, pes.club(i).physicalforce(j), 1, 0)
                        ReadProcessMemory(pes.phandle, 63740378 + 1236 * i + 22 * j, pes.club(i).tire(j), 1, 0)
                        ReadProcessMemory(pes.phandle, 63740381 + 1236 * i + 22 * j, pes.club(i).compact(j), 1, 0)
                        ReadProcessMemory(pes.phandle, 63740382 + 1236 * i + 22 * j, pes.club(i).wage(j), 2, 0)
                    Next

                Next
            ' pes2008 v1.0 has no fixed data addresses. It locates a movable base, addr_pes2008,
            ' by probing, then reads rules, 100 clubs and 5160 old players relative to that base
            ' or to a fixed pointer. No new players, substitution limit or controlclub are read
            ' for this game.
            Case "pes2008 v1.0"
                For Each wbemObject In wbemObjectSet
                    If LCase(wbemObject.Description) = LCase(pes.process_of_game) Then
                        pes.pid = CInt(wbemObject.ProcessId)
                        Exit For
                    End If
                Next

                If pes.phandle <> 0 Then CloseHandle(pes.phandle)
                pes.phandle = OpenProcess(&H1F0FFF, 0, pes.pid)
                If pes.phandle = 0 Then
                    MsgBox("Can Not Find Game!", , "pelvoria games editor")
                    Exit Sub
                Else
                    pes.readpes = True
                End If
                '重置修改pes_club状态
                pes.writetype.club = &H0
                '重置修改pes_club_member状态
                pes.writetype.club_member = &H0
                '重置修改hideman状态
                pes.writetype.hideman = &H0
                '重置修改pesman状态
                pes.writetype.pesman = &H0
                '重置修改rude状态
                pes.writetype.rude = &H0
                pes.modifytype = ""

                pes.addr_pes2008 = 0
                ' Probes sixteen 2-byte values spaced 4 bytes apart from a fixed address and keeps
                ' the first that lies between 1 and 32767. If none qualifies, the value from the
                ' last probe is kept.
                For i As Int16 = 0 To 15
                    ReadProcessMemory(pes.phandle, 19082274 + 4 * i, pes.addr_pes2008, 2, 0)
                    If pes.addr_pes2008 > 0 And pes.addr_pes2008 < 32768 Then Exit For
                Next
                ' Shifts the value into the upper 16 bits, which gives a 64 KiB-aligned candidate.
                ' Example: 300 → 300 × 65536 = 19660800.
                pes.addr_pes2008 = pes.addr_pes2008 * 65536

                ' Checks the candidate and up to 128 steps of 64 KiB on either side, 257 positions
                ' or about ±8 MiB, for two fixed 32-bit values at +27516 and +27520. The first
                ' position where both match becomes the base. Example: a match at i = -2 turns
                ' 19660800 into 19529728. With no match, the unadjusted candidate stays the base.
                For i As Int16 = -128 To 128
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 65536 * i + 27516, zero1, 4, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 65536 * i + 27516 + 4, zero2, 4, 0)
                    If zero1 = 50462976 And zero2 = 117835012 Then
                        ' Moves the base only in whole 64 KiB steps, so its low 16 bits stay zero.
                        pes.addr_pes2008 = pes.addr_pes2008 + 65536 * i
                        Exit For
                    End If
                Next

                ' The training bytes sit at fixed addresses, not relative to the located base.
                ReadProcessMemory(pes.phandle, 9388501, pes.rude.wholetraining, 1, 0)
                ReadProcessMemory(pes.phandle, 9388069, pes.rude.singletraining, 1, 0)
                ' mldate2 lies 327680 + 28400 bytes past the base, and mldate1 one byte before it.
                ' Example: with base 19529728, mldate2 is at 19885808.
                ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 327680 + 28400, pes.rude.mldate2, 1, 0)
                ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 327680 + 28400 - 1, pes.rude.mldate1, 1, 0)

                ' There are 100 club records of 1476 bytes relative to the base. The arrays are
                ' re-created as in the other games, and nameofstate is sized but not filled for
                ' pes2008.
                For i As Int16 = 0 To 99
                    ReDim pes.club(i).abbreviate_unicode(2)
                    pes.club(i).abbreviate = ""
                    ReDim pes.club(i).fullname_unicode(31)
                    ReDim pes.club(i).id(31)
                    ReDim pes.club(i).state(31)
                    ReDim pes.club(i).nameofstate(31)
                    ReDim pes.club(i).tire(31)
                    ReDim pes.club(i).physicalforce(31)
                    ReDim pes.club(i).compact(31)
                    ReDim pes.club(i).wage(31)

                    ' Money starts each record at base + 27420. Example: club 2's money is at base
                    ' + 27420 + 2952 = base + 30372.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 27420 + 1476 * i, pes.club(i).mlmoney, 4, 0)

                    ' The full name is up to 32 bytes of UTF-8 at +26 within the record. Bytes are
                    ' copied into utf8_byte until the first zero byte.
                    pes.club(i).fullname = ""
                    ' utf8_byte is shared by all clubs. Re-creating it for each club zeroes it, so
                    ' no bytes from the previous club's name remain.
                    ReDim pes.utf8_byte(31)
                    For j As Int16 = 0 To 31
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 27446 + 1476 * i + j, pes.club(i).fullname_unicode(j), 1, 0)
                        If pes.club(i).fullname_unicode(j) <> 0 Then
                            pes.utf8_byte(j) = pes.club(i).fullname_unicode(j)
                        Else
                            ' A name that fills all 32 bytes has no zero byte and is copied whole.
                            Exit For
                        End If
                    Next
                    ' Code page 65001 is UTF-8, so multi-byte characters decode as one character
                    ' each when the bytes form whole sequences.
                    pes.club(i).fullname = Encoding.GetEncoding(65001).GetString(pes.utf8_byte)


                    ' Transfer counts are one byte per club at base + 524288 + 53350 + i.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 524288 + 53350 + i, pes.club(i).numberoftransfer, 1, 0)

                    ' Member slots lie 24 bytes apart, starting 608 bytes into the club record.
                    ' Each holds a 4-byte id, and the other fields sit two bytes further on than
                    ' in "pes6"/"we2007": state at +14, physical force at +15, tire at +16,
                    ' compact at +19 and wage at +20.
                    For j As Int16 = 0 To 31
                        ' Example: club 0, slot 3's id is read from base + 28028 + 72 = base +
                        ' 28100.
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28028 + 1476 * i + 24 * j, pes.club(i).id(j), 4, 0)
                        ' state is kept raw; no nameofstate is derived for this game.
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28042 + 1476 * i + 24 * j, pes.club(i).state(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28043 + 1476 * i + 24 * j, pes.club(i).physicalforce(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28044 + 1476 * i + 24 * j, pes.club(i).tire(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28047 + 1476 * i + 24 * j, pes.club(i).compact(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28048 + 1476 * i + 24 * j, pes.club(i).wage(j), 2, 0)

                    Next
                Next

                '模板池
                ReDim pes.id(2097152)
                ' oldman is re-created with 5160 records, discarding any old-player list from an
                ' earlier read. noofoldman is not set for pes2008, because the write handler
                ' writes all 5160 records here.
                ReDim pes.oldman(5159)

                '模约头指针（读取的文件）
                ReadProcessMemory(pes.phandle, 19209580, pes.addr_pes2008_oldman, 4, 0)

                ' Reads all 5160 records of 168 bytes from the pointer fetched above. There is no
                ' end marker, so every slot is read whether it is used or not.
                For i As Int16 = 0 To 5159
                    ' The 4-byte player id sits at +4 in each record, which is also where the
                    ' write handler places its record base.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 4 + 168 * i, pes.oldman(i).id, 4, 0)
                    ' Builds the reverse lookup from id to index. An id above 2097152 makes this
                    ' assignment throw. When two records share an id, the later index wins, and an
                    ' id that no record has looks up as 0, the same as record 0.
                    pes.id(pes.oldman(i).id) = i

                    pes.oldman(i).name = ""
                    ' Reads 54 bytes of UTF-8 from +8. The raw bytes are kept in name_byte because
                    ' the write handler writes that array back, not the decoded name.
                    ReDim pes.oldman(i).name_byte(53)
                    For j As Int16 = 0 To 53
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 8 + 168 * i + j, pes.oldman(i).name_byte(j), 1, 0)
                    Next
                    ' The 54 bytes run on into the back name at +54, so the name ends at its first
                    ' zero byte.
                    pes.oldman(i).name = Encoding.GetEncoding(65001).GetString(pes.oldman(i).name_byte).Split(ChrW(0))(0)

                    pes.oldman(i).backname = ""
                    ' The back name is 16 bytes at +54, decoded whole as UTF-8. The raw bytes stay
                    ' in backname_byte for writing back.
                    ReDim pes.oldman(i).backname_byte(15)
                    For j As Int16 = 0 To 15
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 54 + 168 * i + j, pes.oldman(i).backname_byte(j), 1, 0)
                    Next
                    pes.oldman(i).backname = Encoding.GetEncoding(65001).GetString(pes.oldman(i).backname_byte)

                    ' Ratings sit at +78 to +103 from the pointer, which is the "pes6" range +74
                    ' to +99 measured from the id at +4. They use the same 7-bit rule.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 78 + 168 * i, pes.oldman(i).attack1, 1, 0)
                    ' Example: raw 255 keeps 127, the largest rating this rule gives.
                    pes.oldman(i).attack = pes.oldman(i).attack1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 79 + 168 * i, pes.oldman(i).defence1, 1, 0)
                    pes.oldman(i).defence = pes.oldman(i).defence1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 80 + 168 * i, pes.oldman(i).balance1, 1, 0)
                    pes.oldman(i).balance = pes.oldman(i).balance1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 81 + 168 * i, pes.oldman(i).stamina1, 1, 0)
                    pes.oldman(i).stamina = pes.oldman(i).stamina1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 82 + 168 * i, pes.oldman(i).topspeed1, 1, 0)
                    pes.oldman(i).topspeed = pes.oldman(i).topspeed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 83 + 168 * i, pes.oldman(i).acceleration1, 1, 0)
                    pes.oldman(i).acceleration = pes.oldman(i).acceleration1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 84 + 168 * i, pes.oldman(i).response1, 1, 0)
                    pes.oldman(i).response = pes.oldman(i).response1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 85 + 168 * i, pes.oldman(i).agility1, 1, 0)
                    pes.oldman(i).agility = pes.oldman(i).agility1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 86 + 168 * i, pes.oldman(i).dribble_accuracy1, 1, 0)
                    pes.oldman(i).dribble_accuracy = pes.oldman(i).dribble_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 87 + 168 * i, pes.oldman(i).dribble_speed1, 1, 0)
                    pes.oldman(i).dribble_speed = pes.oldman(i).dribble_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 88 + 168 * i, pes.oldman(i).short_pass_accuracy1, 1, 0)
                    pes.oldman(i).short_pass_accuracy = pes.oldman(i).short_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 89 + 168 * i, pes.oldman(i).short_pass_speed1, 1, 0)
                    pes.oldman(i).short_pass_speed = pes.oldman(i).short_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 90 + 168 * i, pes.oldman(i).long_pass_accuracy1, 1, 0)
                    pes.oldman(i).long_pass_accuracy = pes.oldman(i).long_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 91 + 168 * i, pes.oldman(i).long_pass_speed1, 1, 0)
                    pes.oldman(i).long_pass_speed = pes.oldman(i).long_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 92 + 168 * i, pes.oldman(i).shot_accuracy1, 1, 0)
                    pes.oldman(i).shot_accuracy = pes.oldman(i).shot_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 93 + 168 * i, pes.oldman(i).shot_power1, 1, 0)
                    pes.oldman(i).shot_power = pes.oldman(i).shot_power1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 94 + 168 * i, pes.oldman(i).shot_technique1, 1, 0)
                    pes.oldman(i).shot_technique = pes.oldman(i).shot_technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 95 + 168 * i, pes.oldman(i).free_kick_accuracy1, 1, 0)
                    pes.oldman(i).free_kick_accuracy = pes.oldman(i).free_kick_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 96 + 168 * i, pes.oldman(i).curling1, 1, 0)
                    pes.oldman(i).curling = pes.oldman(i).curling1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 97 + 168 * i, pes.oldman(i).header1, 1, 0)
                    pes.oldman(i).header = pes.oldman(i).header1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 98 + 168 * i, pes.oldman(i).jump1, 1, 0)
                    pes.oldman(i).jump = pes.oldman(i).jump1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 99 + 168 * i, pes.oldman(i).team_work_ability1, 1, 0)
                    pes.oldman(i).team_work_ability = pes.oldman(i).team_work_ability1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 100 + 168 * i, pes.oldman(i).technique1, 1, 0)
                    pes.oldman(i).technique = pes.oldman(i).technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 101 + 168 * i, pes.oldman(i).aggression1, 1, 0)
                    pes.oldman(i).aggression = pes.oldman(i).aggression1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 102 + 168 * i, pes.oldman(i).mentality1, 1, 0)
                    pes.oldman(i).mentality = pes.oldman(i).mentality1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 103 + 168 * i, pes.oldman(i).goal_keeping_skill1, 1, 0)
                    pes.oldman(i).goal_keeping_skill = pes.oldman(i).goal_keeping_skill1 Mod (2 ^ 7)
                    ' The packed pair is read swapped, as in "we2007": +105 goes into
                    ' fitness_weak_foot_accuracy1 and +104 into weak_foot_frequency_consistancy1.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 105 + 168 * i, pes.oldman(i).fitness_weak_foot_accuracy1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 104 + 168 * i, pes.oldman(i).weak_foot_frequency_consistancy1, 1, 0)
                    ' Each packed byte is split into three fields, each stored plus 1: bits 6–7,
                    ' bits 0–2 and bits 3–5, which gives ranges of 1–4, 1–8 and 1–8. Example: raw
                    ' 171 gives 171 \ 64 + 1 = 3, 171 Mod 8 + 1 = 4 and (171 Mod 64) \ 8 + 1 = 6.
                    pes.oldman(i).fitness_weak_foot_accuracy2 = pes.oldman(i).fitness_weak_foot_accuracy1 \ (2 ^ 6) + 1
                    pes.oldman(i).fitness = (pes.oldman(i).fitness_weak_foot_accuracy1 Mod (2 ^ 3)) + 1
                    pes.oldman(i).weak_foot_accuracy = (pes.oldman(i).fitness_weak_foot_accuracy1 Mod (2 ^ 6)) \ 8 + 1
                    ' The other byte is split the same way. Example: raw 77 gives 77 Mod 8 + 1 =
                    ' 6, (77 Mod 64) \ 8 + 1 = 2 and 77 \ 64 + 1 = 2. These derived values are not
                    ' written back; only the raw byte is.
                    pes.oldman(i).weak_foot_frequency_consistancy2 = (pes.oldman(i).weak_foot_frequency_consistancy1 Mod (2 ^ 3)) + 1
                    pes.oldman(i).weak_foot_frequency = (pes.oldman(i).weak_foot_frequency_consistancy1 Mod (2 ^ 6)) \ 8 + 1
                    pes.oldman(i).consistancy = pes.oldman(i).weak_foot_frequency_consistancy1 \ (2 ^ 6) + 1
                    ' grow sits at +110 and height at +112, and height uses the same low-6-bit
                    ' plus 148 rule.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 110 + 168 * i, pes.oldman(i).grow, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 112 + 168 * i, pes.oldman(i).height1, 1, 0)
                    ' Example: raw 255 → 63 + 148 = 211, the tallest value.
                    pes.oldman(i).height = pes.oldman(i).height1 Mod (2 ^ 6) + 148
                    ' Country and age sit at +168 and +169 from the pointer. From the write base
                    ' at +4 that is +164 and +165, which matches the c = 164 the write handler
                    ' passes.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 168 + 168 * i, pes.oldman(i).country, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 169 + 168 * i, pes.oldman(i).age1, 1, 0)
                    ' Example: raw 30 → 30 \ 2 + 15 = 30.
                    pes.oldman(i).age = (pes.oldman(i).age1 Mod (2 ^ 6)) \ 2 + 15
                    ' The special-ability bytes sit at +106 and +108, which is +102 and +104 from
                    ' the write base.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 106 + 168 * i, pes.oldman(i).specialability1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 108 + 168 * i, pes.oldman(i).specialability2, 1, 0)
                Next

            ' pes2008 v1.1 shares v1.0's probe address, oldman pointer address and every record
            ' layout. Only the two training addresses differ.
            Case "pes2008 v1.1"
                For Each wbemObject In wbemObjectSet
                    If LCase(wbemObject.Description) = LCase(pes.process_of_game) Then
                        pes.pid = CInt(wbemObject.ProcessId)
                        Exit For
                    End If
                Next

                ' This closes the handle from any earlier read, whatever game it was for.
                If pes.phandle <> 0 Then CloseHandle(pes.phandle)
                pes.phandle = OpenProcess(&H1F0FFF, 0, pes.pid)
                If pes.phandle = 0 Then
                    MsgBox("Can Not Find Game!", , "pelvoria games editor")
                    Exit Sub
                Else
                    pes.readpes = True
                End If
                '重置修改pes_club状态
                pes.writetype.club = &H0
                '重置修改pes_club_member状态
                pes.writetype.club_member = &H0
                '重置修改hideman状态
                pes.writetype.hideman = &H0
                '重置修改pesman状态
                pes.writetype.pesman = &H0
                '重置修改rude状态
                pes.writetype.rude = &H0
                pes.modifytype = ""

                pes.addr_pes2008 = 0
                For i As Int16 = 0 To 15
                    ReadProcessMemory(pes.phandle, 19082274 + 4 * i, pes.addr_pes2008, 2, 0)
                    If pes.addr_pes2008 > 0 And pes.addr_pes2008 < 32768 Then Exit For
                Next
                pes.addr_pes2008 = pes.addr_pes2008 * 65536

                ' As in v1.0, a candidate with no match within ±128 steps is used unadjusted.
                For i As Int16 = -128 To 128
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 65536 * i + 27516, zero1, 4, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 65536 * i + 27516 + 4, zero2, 4, 0)
                    If zero1 = 50462976 And zero2 = 117835012 Then
                        pes.addr_pes2008 = pes.addr_pes2008 + 65536 * i
                        Exit For
                    End If
                Next

                ' These two training addresses are the only constants that differ from v1.0.
                ReadProcessMemory(pes.phandle, 9382917, pes.rude.wholetraining, 1, 0)
                ReadProcessMemory(pes.phandle, 9382485, pes.rude.singletraining, 1, 0)
                ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 327680 + 28400, pes.rude.mldate2, 1, 0)
                ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 327680 + 28400 - 1, pes.rude.mldate1, 1, 0)

                For i As Int16 = 0 To 99
                    ReDim pes.club(i).abbreviate_unicode(2)
                    pes.club(i).abbreviate = ""
                    ReDim pes.club(i).fullname_unicode(31)
                    ReDim pes.club(i).id(31)
                    ReDim pes.club(i).state(31)
                    ReDim pes.club(i).nameofstate(31)
                    ReDim pes.club(i).tire(31)
                    ReDim pes.club(i).physicalforce(31)
                    ReDim pes.club(i).compact(31)
                    ReDim pes.club(i).wage(31)

                    ' The club records use the same 1476-byte layout and offsets as v1.0.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 27420 + 1476 * i, pes.club(i).mlmoney, 4, 0)

                    pes.club(i).fullname = ""
                    ReDim pes.utf8_byte(31)
                    For j As Int16 = 0 To 31
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 27446 + 1476 * i + j, pes.club(i).fullname_unicode(j), 1, 0)
                        If pes.club(i).fullname_unicode(j) <> 0 Then
                            pes.utf8_byte(j) = pes.club(i).fullname_unicode(j)
                        Else
                            Exit For
                        End If
                    Next
                    pes.club(i).fullname = Encoding.GetEncoding(65001).GetString(pes.utf8_byte)


                    ' One transfer byte per club, as in v1.0.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 524288 + 53350 + i, pes.club(i).numberoftransfer, 1, 0)

                    For j As Int16 = 0 To 31
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28028 + 1476 * i + 24 * j, pes.club(i).id(j), 4, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28042 + 1476 * i + 24 * j, pes.club(i).state(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28043 + 1476 * i + 24 * j, pes.club(i).physicalforce(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28044 + 1476 * i + 24 * j, pes.club(i).tire(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28047 + 1476 * i + 24 * j, pes.club(i).compact(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28048 + 1476 * i + 24 * j, pes.club(i).wage(j), 2, 0)

                    Next
                Next

                '模板池
                ReDim pes.id(2097152)
                ReDim pes.oldman(5159)

                '模约头指针（读取的文件）
                ReadProcessMemory(pes.phandle, 19209580, pes.addr_pes2008_oldman, 4, 0)

                ' Reads the same 168-byte records from the same pointer address as v1.0.
                For i As Int16 = 0 To 5159
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 4 + 168 * i, pes.oldman(i).id, 4, 0)
                    ' As in v1.0, an id above 2097152 throws and a duplicate id keeps the later
                    ' index.
                    pes.id(pes.oldman(i).id) = i

                    pes.oldman(i).name = ""
                    ReDim pes.oldman(i).name_byte(53)
                    For j As Int16 = 0 To 53
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 8 + 168 * i + j, pes.oldman(i).name_byte(j), 1, 0)
                    Next
                    pes.oldman(i).name = Encoding.GetEncoding(65001).GetString(pes.oldman(i).name_byte).Split(ChrW(0))(0)

                    pes.oldman(i).backname = ""
                    ReDim pes.oldman(i).backname_byte(15)
                    For j As Int16 = 0 To 15
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 54 + 168 * i + j, pes.oldman(i).backname_byte(j), 1, 0)
                    Next
                    pes.oldman(i).backname = Encoding.GetEncoding(65001).GetString(pes.oldman(i).backname_byte)

                    ' Ratings from +78 with the 7-bit rule, unchanged from v1.0.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 78 + 168 * i, pes.oldman(i).attack1, 1, 0)
                    pes.oldman(i).attack = pes.oldman(i).attack1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 79 + 168 * i, pes.oldman(i).defence1, 1, 0)
                    pes.oldman(i).defence = pes.oldman(i).defence1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 80 + 168 * i, pes.oldman(i).balance1, 1, 0)
                    pes.oldman(i).balance = pes.oldman(i).balance1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 81 + 168 * i, pes.oldman(i).stamina1, 1, 0)
                    pes.oldman(i).stamina = pes.oldman(i).stamina1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 82 + 168 * i, pes.oldman(i).topspeed1, 1, 0)
                    pes.oldman(i).topspeed = pes.oldman(i).topspeed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 83 + 168 * i, pes.oldman(i).acceleration1, 1, 0)
                    pes.oldman(i).acceleration = pes.oldman(i).acceleration1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 84 + 168 * i, pes.oldman(i).response1, 1, 0)
                    pes.oldman(i).response = pes.oldman(i).response1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 85 + 168 * i, pes.oldman(i).agility1, 1, 0)
                    pes.oldman(i).agility = pes.oldman(i).agility1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 86 + 168 * i, pes.oldman(i).dribble_accuracy1, 1, 0)
                    pes.oldman(i).dribble_accuracy = pes.oldman(i).dribble_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 87 + 168 * i, pes.oldman(i).dribble_speed1, 1, 0)
                    pes.oldman(i).dribble_speed = pes.oldman(i).dribble_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 88 + 168 * i, pes.oldman(i).short_pass_accuracy1, 1, 0)
                    pes.oldman(i).short_pass_accuracy = pes.oldman(i).short_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 89 + 168 * i, pes.oldman(i).short_pass_speed1, 1, 0)
                    pes.oldman(i).short_pass_speed = pes.oldman(i).short_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 90 + 168 * i, pes.oldman(i).long_pass_accuracy1, 1, 0)
                    pes.oldman(i).long_pass_accuracy = pes.oldman(i).long_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 91 + 168 * i, pes.oldman(i).long_pass_speed1, 1, 0)
                    pes.oldman(i).long_pass_speed = pes.oldman(i).long_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 92 + 168 * i, pes.oldman(i).shot_accuracy1, 1, 0)
                    pes.oldman(i).shot_accuracy = pes.oldman(i).shot_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 93 + 168 * i, pes.oldman(i).shot_power1, 1, 0)
                    pes.oldman(i).shot_power = pes.oldman(i).shot_power1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 94 + 168 * i, pes.oldman(i).shot_technique1, 1, 0)
                    pes.oldman(i).shot_technique = pes.oldman(i).shot_technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 95 + 168 * i, pes.oldman(i).free_kick_accuracy1, 1, 0)
                    pes.oldman(i).free_kick_accuracy = pes.oldman(i).free_kick_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 96 + 168 * i, pes.oldman(i).curling1, 1, 0)
                    pes.oldman(i).curling = pes.oldman(i).curling1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 97 + 168 * i, pes.oldman(i).header1, 1, 0)
                    pes.oldman(i).header = pes.oldman(i).header1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 98 + 168 * i, pes.oldman(i).jump1, 1, 0)
                    pes.oldman(i).jump = pes.oldman(i).jump1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 99 + 168 * i, pes.oldman(i).team_work_ability1, 1, 0)
                    pes.oldman(i).team_work_ability = pes.oldman(i).team_work_ability1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 100 + 168 * i, pes.oldman(i).technique1, 1, 0)
                    pes.oldman(i).technique = pes.oldman(i).technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 101 + 168 * i, pes.oldman(i).aggression1, 1, 0)
                    pes.oldman(i).aggression = pes.oldman(i).aggression1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 102 + 168 * i, pes.oldman(i).mentality1, 1, 0)
                    pes.oldman(i).mentality = pes.oldman(i).mentality1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 103 + 168 * i, pes.oldman(i).goal_keeping_skill1, 1, 0)
                    pes.oldman(i).goal_keeping_skill = pes.oldman(i).goal_keeping_skill1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 105 + 168 * i, pes.oldman(i).fitness_weak_foot_accuracy1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 104 + 168 * i, pes.oldman(i).weak_foot_frequency_consistancy1, 1, 0)
                    ' The packed bytes are split into the same three plus-one fields as in v1.0.
                    pes.oldman(i).fitness_weak_foot_accuracy2 = pes.oldman(i).fitness_weak_foot_accuracy1 \ (2 ^ 6) + 1
                    pes.oldman(i).fitness = (pes.oldman(i).fitness_weak_foot_accuracy1 Mod (2 ^ 3)) + 1
                    pes.oldman(i).weak_foot_accuracy = (pes.oldman(i).fitness_weak_foot_accuracy1 Mod (2 ^ 6)) \ 8 + 1
                    pes.oldman(i).weak_foot_frequency_consistancy2 = (pes.oldman(i).weak_foot_frequency_consistancy1 Mod (2 ^ 3)) + 1
                    pes.oldman(i).weak_foot_frequency = (pes.oldman(i).weak_foot_frequency_consistancy1 Mod (2 ^ 6)) \ 8 + 1
                    pes.oldman(i).consistancy = pes.oldman(i).weak_foot_frequency_consistancy1 \ (2 ^ 6) + 1
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 110 + 168 * i, pes.oldman(i).grow, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 112 + 168 * i, pes.oldman(i).height1, 1, 0)
                    pes.oldman(i).height = pes.oldman(i).height1 Mod (2 ^ 6) + 148
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 168 + 168 * i, pes.oldman(i).country, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 169 + 168 * i, pes.oldman(i).age1, 1, 0)
                    pes.oldman(i).age = (pes.oldman(i).age1 Mod (2 ^ 6)) \ 2 + 15
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 106 + 168 * i, pes.oldman(i).specialability1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 108 + 168 * i, pes.oldman(i).specialability2, 1, 0)
                Next

            ' pes2008 v1.2 follows v1.0, but with its own training addresses. Its probe address is
            ' 3984 bytes higher, and its oldman pointer address 4092 bytes higher.
            Case "pes2008 v1.2"
                For Each wbemObject In wbemObjectSet
                    If LCase(wbemObject.Description) = LCase(pes.process_of_game) Then
                        pes.pid = CInt(wbemObject.ProcessId)
                        Exit For
                    End If
                Next

                If pes.phandle <> 0 Then CloseHandle(pes.phandle)
                pes.phandle = OpenProcess(&H1F0FFF, 0, pes.pid)
                If pes.phandle = 0 Then
                    MsgBox("Can Not Find Game!", , "pelvoria games editor")
                    Exit Sub
                Else
                    pes.readpes = True
                End If
                '重置修改pes_club状态
                pes.writetype.club = &H0
                '重置修改pes_club_member状态
                pes.writetype.club_member = &H0
                '重置修改hideman状态
                pes.writetype.hideman = &H0
                '重置修改pesman状态
                pes.writetype.pesman = &H0
                '重置修改rude状态
                pes.writetype.rude = &H0
                pes.modifytype = ""

                pes.addr_pes2008 = 0
                For i As Int16 = 0 To 15
                    ' This is the probe start for v1.2. The sixteen slots and the 1–32767 test are
                    ' unchanged.
                    ReadProcessMemory(pes.phandle, 19086258 + 4 * i, pes.addr_pes2008, 2, 0)
                    If pes.addr_pes2008 > 0 And pes.addr_pes2008 < 32768 Then Exit For
                Next
                pes.addr_pes2008 = pes.addr_pes2008 * 65536

                ' The same ±128-step search for the two fixed values as in v1.0.
                For i As Int16 = -128 To 128
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 65536 * i + 27516, zero1, 4, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 65536 * i + 27516 + 4, zero2, 4, 0)
                    If zero1 = 50462976 And zero2 = 117835012 Then
                        pes.addr_pes2008 = pes.addr_pes2008 + 65536 * i
                        Exit For
                    End If
                Next
                ' These are the training addresses for v1.2.
                ReadProcessMemory(pes.phandle, 9427221, pes.rude.wholetraining, 1, 0)
                ReadProcessMemory(pes.phandle, 9426789, pes.rude.singletraining, 1, 0)
                ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 327680 + 28400, pes.rude.mldate2, 1, 0)
                ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 327680 + 28400 - 1, pes.rude.mldate1, 1, 0)

                For i As Int16 = 0 To 99
                    ReDim pes.club(i).abbreviate_unicode(2)
                    pes.club(i).abbreviate = ""
                    ReDim pes.club(i).fullname_unicode(31)
                    ReDim pes.club(i).id(31)
                    ReDim pes.club(i).state(31)
                    ReDim pes.club(i).nameofstate(31)
                    ReDim pes.club(i).tire(31)
                    ReDim pes.club(i).physicalforce(31)
                    ReDim pes.club(i).compact(31)
                    ReDim pes.club(i).wage(31)

                    ' Money is at base + 27420 + 1476 × i, as in the other pes2008 Cases.
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 27420 + 1476 * i, pes.club(i).mlmoney, 4, 0)

                    pes.club(i).fullname = ""
                    ReDim pes.utf8_byte(31)
                    For j As Int16 = 0 To 31
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 27446 + 1476 * i + j, pes.club(i).fullname_unicode(j), 1, 0)
                        If pes.club(i).fullname_unicode(j) <> 0 Then
                            pes.utf8_byte(j) = pes.club(i).fullname_unicode(j)
                        Else
                            Exit For
                        End If
                    Next
                    pes.club(i).fullname = Encoding.GetEncoding(65001).GetString(pes.utf8_byte)


                    ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 524288 + 53350 + i, pes.club(i).numberoftransfer, 1, 0)

                    For j As Int16 = 0 To 31
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28028 + 1476 * i + 24 * j, pes.club(i).id(j), 4, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28042 + 1476 * i + 24 * j, pes.club(i).state(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28043 + 1476 * i + 24 * j, pes.club(i).physicalforce(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28044 + 1476 * i + 24 * j, pes.club(i).tire(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28047 + 1476 * i + 24 * j, pes.club(i).compact(j), 1, 0)
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008 + 28048 + 1476 * i + 24 * j, pes.club(i).wage(j), 2, 0)

                    Next
                Next

                '模板池
                ReDim pes.id(2097152)
                ' oldman is re-created with 5160 entries here too, discarding earlier contents.
                ReDim pes.oldman(5159)

                '模约头指针（读取的文件）
                ReadProcessMemory(pes.phandle, 19213672, pes.addr_pes2008_oldman, 4, 0)

                ' Reads old players from the v1.2 pointer using the v1.0 record layout.
                For i As Int16 = 0 To 5159
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 4 + 168 * i, pes.oldman(i).id, 4, 0)
                    ' Later duplicate ids overwrite the index, as in v1.0.
                    pes.id(pes.oldman(i).id) = i

                    pes.oldman(i).name = ""
                    ReDim pes.oldman(i).name_byte(53)
                    For j As Int16 = 0 To 53
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 8 + 168 * i + j, pes.oldman(i).name_byte(j), 1, 0)
                    Next
                    pes.oldman(i).name = Encoding.GetEncoding(65001).GetString(pes.oldman(i).name_byte).Split(ChrW(0))(0)

                    pes.oldman(i).backname = ""
                    ReDim pes.oldman(i).backname_byte(15)
                    For j As Int16 = 0 To 15
                        ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 54 + 168 * i + j, pes.oldman(i).backname_byte(j), 1, 0)
                    Next
                    pes.oldman(i).backname = Encoding.GetEncoding(65001).GetString(pes.oldman(i).backname_byte)

                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 78 + 168 * i, pes.oldman(i).attack1, 1, 0)
                    pes.oldman(i).attack = pes.oldman(i).attack1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 79 + 168 * i, pes.oldman(i).defence1, 1, 0)
                    pes.oldman(i).defence = pes.oldman(i).defence1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 80 + 168 * i, pes.oldman(i).balance1, 1, 0)
                    pes.oldman(i).balance = pes.oldman(i).balance1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 81 + 168 * i, pes.oldman(i).stamina1, 1, 0)
                    pes.oldman(i).stamina = pes.oldman(i).stamina1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 82 + 168 * i, pes.oldman(i).topspeed1, 1, 0)
                    pes.oldman(i).topspeed = pes.oldman(i).topspeed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 83 + 168 * i, pes.oldman(i).acceleration1, 1, 0)
                    pes.oldman(i).acceleration = pes.oldman(i).acceleration1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 84 + 168 * i, pes.oldman(i).response1, 1, 0)
                    pes.oldman(i).response = pes.oldman(i).response1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 85 + 168 * i, pes.oldman(i).agility1, 1, 0)
                    pes.oldman(i).agility = pes.oldman(i).agility1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 86 + 168 * i, pes.oldman(i).dribble_accuracy1, 1, 0)
                    pes.oldman(i).dribble_accuracy = pes.oldman(i).dribble_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 87 + 168 * i, pes.oldman(i).dribble_speed1, 1, 0)
                    pes.oldman(i).dribble_speed = pes.oldman(i).dribble_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 88 + 168 * i, pes.oldman(i).short_pass_accuracy1, 1, 0)
                    pes.oldman(i).short_pass_accuracy = pes.oldman(i).short_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 89 + 168 * i, pes.oldman(i).short_pass_speed1, 1, 0)
                    pes.oldman(i).short_pass_speed = pes.oldman(i).short_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 90 + 168 * i, pes.oldman(i).long_pass_accuracy1, 1, 0)
                    pes.oldman(i).long_pass_accuracy = pes.oldman(i).long_pass_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 91 + 168 * i, pes.oldman(i).long_pass_speed1, 1, 0)
                    pes.oldman(i).long_pass_speed = pes.oldman(i).long_pass_speed1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 92 + 168 * i, pes.oldman(i).shot_accuracy1, 1, 0)
                    pes.oldman(i).shot_accuracy = pes.oldman(i).shot_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 93 + 168 * i, pes.oldman(i).shot_power1, 1, 0)
                    pes.oldman(i).shot_power = pes.oldman(i).shot_power1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 94 + 168 * i, pes.oldman(i).shot_technique1, 1, 0)
                    pes.oldman(i).shot_technique = pes.oldman(i).shot_technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 95 + 168 * i, pes.oldman(i).free_kick_accuracy1, 1, 0)
                    pes.oldman(i).free_kick_accuracy = pes.oldman(i).free_kick_accuracy1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 96 + 168 * i, pes.oldman(i).curling1, 1, 0)
                    pes.oldman(i).curling = pes.oldman(i).curling1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 97 + 168 * i, pes.oldman(i).header1, 1, 0)
                    pes.oldman(i).header = pes.oldman(i).header1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 98 + 168 * i, pes.oldman(i).jump1, 1, 0)
                    pes.oldman(i).jump = pes.oldman(i).jump1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 99 + 168 * i, pes.oldman(i).team_work_ability1, 1, 0)
                    pes.oldman(i).team_work_ability = pes.oldman(i).team_work_ability1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 100 + 168 * i, pes.oldman(i).technique1, 1, 0)
                    pes.oldman(i).technique = pes.oldman(i).technique1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 101 + 168 * i, pes.oldman(i).aggression1, 1, 0)
                    pes.oldman(i).aggression = pes.oldman(i).aggression1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 102 + 168 * i, pes.oldman(i).mentality1, 1, 0)
                    pes.oldman(i).mentality = pes.oldman(i).mentality1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 103 + 168 * i, pes.oldman(i).goal_keeping_skill1, 1, 0)
                    pes.oldman(i).goal_keeping_skill = pes.oldman(i).goal_keeping_skill1 Mod (2 ^ 7)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 105 + 168 * i, pes.oldman(i).fitness_weak_foot_accuracy1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 104 + 168 * i, pes.oldman(i).weak_foot_frequency_consistancy1, 1, 0)
                    ' Same split. Example: raw 0 yields 1 in all three fields, and raw 255 yields
                    ' 4, 8 and 8.
                    pes.oldman(i).fitness_weak_foot_accuracy2 = pes.oldman(i).fitness_weak_foot_accuracy1 \ (2 ^ 6) + 1
                    pes.oldman(i).fitness = (pes.oldman(i).fitness_weak_foot_accuracy1 Mod (2 ^ 3)) + 1
                    pes.oldman(i).weak_foot_accuracy = (pes.oldman(i).fitness_weak_foot_accuracy1 Mod (2 ^ 6)) \ 8 + 1
                    pes.oldman(i).weak_foot_frequency_consistancy2 = (pes.oldman(i).weak_foot_frequency_consistancy1 Mod (2 ^ 3)) + 1
                    pes.oldman(i).weak_foot_frequency = (pes.oldman(i).weak_foot_frequency_consistancy1 Mod (2 ^ 6)) \ 8 + 1
                    pes.oldman(i).consistancy = pes.oldman(i).weak_foot_frequency_consistancy1 \ (2 ^ 6) + 1
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 110 + 168 * i, pes.oldman(i).grow, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 112 + 168 * i, pes.oldman(i).height1, 1, 0)
                    pes.oldman(i).height = pes.oldman(i).height1 Mod (2 ^ 6) + 148
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 168 + 168 * i, pes.oldman(i).country, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 169 + 168 * i, pes.oldman(i).age1, 1, 0)
                    pes.oldman(i).age = (pes.oldman(i).age1 Mod (2 ^ 6)) \ 2 + 15
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 106 + 168 * i, pes.oldman(i).specialability1, 1, 0)
                    ReadProcessMemory(pes.phandle, pes.addr_pes2008_oldman + 108 + 168 * i, pes.oldman(i).specialability2, 1, 0)
                Next

        End Select
    End Sub

    ''' <summary>
    ''' Writes back every group an edit has staged (writetype 1) at the addresses 内存读取 reads
    ''' them from, then clears its mark.
    ''' </summary>
    Private Sub 内存写入ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 内存写入ToolStripMenuItem.Click
        ' v8 groups the three pes2008 choices. They share record sizes and take their club
        ' addresses from the located base rather than from constants.
        Dim v8 As Boolean = game_choice.StartsWith("pes2008")
        ' These per-game addresses repeat the constants the read handler uses for the same fields,
        ' so the two handlers must change together.
        Dim subst, whole, single1, money, transfer, member As Integer
        Select Case game_choice
            Case "pes6"
                ' Example for "pes6": club 5's money is written at 63761820 + 5 × 1236 = 63768000.
                subst = 7043246 : whole = 6878995 : single1 = 6879316 : money = 63761820 : transfer = 63754776 : member = 63762252
            Case "we2007"
                subst = 7043150 : whole = 6879011 : single1 = 6879332 : money = 63739932 : transfer = 63732888 : member = 63740364
            ' For pes2008, only the training addresses are constants. subst is left at 0, and the
            ' Not v8 guard below skips the substitution write.
            Case "pes2008 v1.0"
                whole = 9388501 : single1 = 9388069
            Case "pes2008 v1.1"
                whole = 9382917 : single1 = 9382485
            Case "pes2008 v1.2"
                whole = 9427221 : single1 = 9426789
            ' Any other game_choice returns without writing and leaves every writetype mark as it
            ' was.
            Case Else
                Exit Sub
        End Select
        ' The pes2008 club, transfer and member bases are a.addr_pes2008 plus the same offsets the
        ' read uses. a.addr_pes2008 must already hold the located base when this runs.
        If v8 Then money = a.addr_pes2008 + 27420 : transfer = a.addr_pes2008 + 524288 + 53350 : member = a.addr_pes2008 + 28028
        ' pes2008 club records are 1476 bytes with 24-byte member slots, 4-byte ids and the member
        ' fields 2 bytes further on; the others 1236 and 22, with 2-byte ids.
        Dim stride As Integer = If(v8, 1476, 1236), slot As Integer = If(v8, 24, 22), o As Integer = If(v8, 2, 0)
        ' A group is written only when its mark is exactly 1, and the mark is cleared afterwards.
        ' A second click with no new edits therefore writes nothing.
        If a.writetype.rude = 1 Then
            ' pes2008 has no substitution address, so that byte is skipped.
            If Not v8 Then WriteProcessMemory(a.phandle, subst, a.rude.maxnumberofsubstitution, 1, 0)
            WriteProcessMemory(a.phandle, whole, a.rude.wholetraining, 1, 0)
            WriteProcessMemory(a.phandle, single1, a.rude.singletraining, 1, 0)
            a.writetype.rude = 0
        End If
        ' The club group writes only money (4 bytes) and the transfer count (1 byte);
        ' abbreviations and names are never written back. It covers 80 clubs, or 100 for pes2008.
        If a.writetype.club = 1 Then
            For i As Integer = 0 To If(v8, 99, 79)
                WriteProcessMemory(a.phandle, money + stride * i, a.club(i).mlmoney, 4, 0)
                WriteProcessMemory(a.phandle, transfer + i, a.club(i).numberoftransfer, 1, 0)
            Next
            a.writetype.club = 0
        End If
        ' The member group rewrites all 32 slots of every club, whether or not an edit touched
        ' them.
        If a.writetype.club_member = 1 Then
            For i As Integer = 0 To If(v8, 99, 79)
                For j As Integer = 0 To 31
                    ' This is the slot's start address. Example for pes2008, where member = base +
                    ' 28028: club 1, slot 2 is base + 28028 + 1476 + 48 = base + 29552, and its
                    ' state byte goes 14 bytes past that.
                    Dim m As Integer = member + stride * i + slot * j
                    ' The id width follows the game, 4 bytes for pes2008 and 2 otherwise, matching
                    ' how the read fills id.
                    WriteProcessMemory(a.phandle, m, a.club(i).id(j), If(v8, 4, 2), 0)
                    WriteProcessMemory(a.phandle, m + 12 + o, a.club(i).state(j), 1, 0)
                    WriteProcessMemory(a.phandle, m + 13 + o, a.club(i).physicalforce(j), 1, 0)
                    WriteProcessMemory(a.phandle, m + 14 + o, a.club(i).tire(j), 1, 0)
                    WriteProcessMemory(a.phandle, m + 17 + o, a.club(i).compact(j), 1, 0)
                    ' wage is 2 bytes; every other member field is a single byte.
                    WriteProcessMemory(a.phandle, m + 18 + o, a.club(i).wage(j), 2, 0)
                Next
            Next
            a.writetype.club_member = 0
        End If
        ' For pes2008 the player group writes all 5160 records. The other games write only the
        ' first noofoldman old and noofnewman new players, so those counts must be set before this
        ' runs.
        If a.writetype.pesman = 1 Then
            If v8 Then
                ' Base 4 bytes into each 168-byte record, so the ability bytes sit at the same
                ' offsets as in the 72-byte records of pes6/we2007; country and age come later.
                For i As Integer = 0 To 5159
                    ' Writes ratings and packed bytes with swap = True, the order in which pes2008
                    ' stores them. c = 164 places country and age at +168 and +169 from the
                    ' pointer.
                    writeman(a.oldman(i), a.addr_pes2008_oldman + 4 + 168 * i, True, 164)
                    ' The name is written before the back name. Their byte ranges overlap at +54
                    ' to +61, so the back name's bytes are the ones left there.
                    writebytes(a.addr_pes2008_oldman + 8 + 168 * i, a.oldman(i).name_byte, 54)
                    writebytes(a.addr_pes2008_oldman + 54 + 168 * i, a.oldman(i).backname_byte, 16)
                Next
            Else
                ' Each record base is the ability base plus 72 × i, the stride the read uses. swap
                ' is True only for "we2007", whose packed pair is stored in the other order.
                For i As Integer = 0 To a.noofoldman - 1
                    writeman(a.oldman(i), a.addr_pesman_ability + 72 * i, game_choice = "we2007", 132)
                Next
                For i As Integer = 0 To a.noofnewman - 1
                    ' New players start 359928 bytes further on, as in the read.
                    writeman(a.newman(i), a.addr_pesman_ability + 359928 + 72 * i, game_choice = "we2007", 132)
                Next
            End If
            a.writetype.pesman = 0
        End If
    End Sub

    ''' <summary>
    ''' One player's raw bytes: the 26 ratings from +74, the two packed bytes at +100/+101 (in
    ''' the other order when swap), special abilities, grow, height, then country and age at c.
    ''' </summary>
    Private Sub writeman(ByVal m As Classpes.man1, ByVal b As Integer, ByVal swap As Boolean, ByVal c As Integer)
        ' Gathers the 26 raw rating bytes in memory order, so f(k) goes to b + 74 + k and the
        ' list's order must match the read offsets. Example: f(0), attack1, goes to b + 74, and
        ' f(25), goal_keeping_skill1, goes to b + 99.
        Dim f() As UInt32 = {m.attack1, m.defence1, m.balance1, m.stamina1, m.topspeed1, m.acceleration1, m.response1, m.agility1, m.dribble_accuracy1, m.dribble_speed1, m.short_pass_accuracy1, m.short_pass_speed1, m.long_pass_accuracy1, m.long_pass_speed1, m.shot_accuracy1, m.shot_power1, m.shot_technique1, m.free_kick_accuracy1, m.curling1, m.header1, m.jump1, m.team_work_ability1, m.technique1, m.aggression1, m.mentality1, m.goal_keeping_skill1}
        ' Each element is written with a size of 1, so one byte per rating reaches the game.
        ' Values above 255 are not stored whole.
        For k As Integer = 0 To 25
            WriteProcessMemory(a.phandle, b + 74 + k, f(k), 1, 0)
        Next
        ' With swap False ("pes6"), fitness_weak_foot_accuracy1 goes to +100. With swap True
        ' ("we2007", pes2008) it goes to +101, and the other packed byte takes the remaining
        ' offset.
        WriteProcessMemory(a.phandle, b + If(swap, 101, 100), m.fitness_weak_foot_accuracy1, 1, 0)
        WriteProcessMemory(a.phandle, b + If(swap, 100, 101), m.weak_foot_frequency_consistancy1, 1, 0)
        WriteProcessMemory(a.phandle, b + 102, m.specialability1, 1, 0)
        WriteProcessMemory(a.phandle, b + 104, m.specialability2, 1, 0)
        WriteProcessMemory(a.phandle, b + 106, m.grow, 1, 0)
        ' height1 is written raw; the derived height value plays no part in the write.
        WriteProcessMemory(a.phandle, b + 108, m.height1, 1, 0)
        ' c is 132 for the 72-byte tables and 164 for pes2008, whose base sits 4 bytes into a
        ' 168-byte record. Age goes one byte after country.
        WriteProcessMemory(a.phandle, b + c, m.country, 1, 0)
        WriteProcessMemory(a.phandle, b + c + 1, m.age1, 1, 0)
    End Sub

    ''' <summary>
    ''' A name field of n bytes: the text's bytes, then zeros.
    ''' </summary>
    Private Sub writebytes(ByVal b As Integer, ByVal bytes() As Byte, ByVal n As Integer)
        ' Writes exactly n bytes, one call per byte. An array longer than n is cut at n. Example:
        ' a 5-byte name with n = 16 writes 5 bytes and then 11 zeros, while a 20-byte array with n
        ' = 16 loses its last 4 bytes.
        For k As Integer = 0 To n - 1
            ' Indexes past the end of the array write 0, so a short or empty array clears the rest
            ' of the field.
            WriteProcessMemory(a.phandle, b + k, If(k < bytes.Length, bytes(k), 0), 1, 0)
        Next
    End Sub
End Class
