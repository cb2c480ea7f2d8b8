' Builds a byte image of the players listed in formpes.a and saves it as MLability.res in the
' folder for the current game. The click handler walks the row list userow2 up to userow2_count
' and looks each entry up in the oldman or newman player table. It packs the values into 128-byte
' slots of the shared load_man_byte buffer, with a layout chosen by game_choice. load_man_count
' and load_man_byte stay set on formpes.a after the file is written.
Partial Public Class formpesman
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Record i always starts at byte 128*i, so each player's slot position depends only on its
    ''' place in userow2. Any byte of a record that a branch does not assign stays zero, because
    ''' ReDim gives a freshly zeroed array.
    ''' </summary>
    Private Sub 导出ML能力ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出ML能力ToolStripMenuItem.Click
        Dim i, ii, iii, iiii, renshu As Short
        Dim x As UInteger
        ' If game_choice matches neither Case list, nothing is rebuilt. The file is then written
        ' from whatever load_man_byte already held from earlier use.
        Select Case game_choice
            Case "pes5", "pes6", "we2007"
                ' formpes.a is state held by another form. This handler overwrites its
                ' load_man_count and load_man_byte, so later readers of those members see this
                ' export's data.
                With formpes.a
                    .load_man_count = .userow2_count
                    ' ReDim takes an upper bound, so the buffer holds load_man_count*128+1 bytes
                    ' and the file ends one zero byte past the last record. With a count of 0 the
                    ' loop below runs zero times and a single zero byte is written.
                    ReDim .load_man_byte(.load_man_count * 128)
                    For i = 0 To .load_man_count - 1
                        ' Row values of 5000 and above select the newman table, indexed by the row
                        ' minus 5000. Lower values index oldman directly.
                        If .userow2(i) >= 5000 Then
                            ' Bytes 0 and 1 hold a 16-bit little-endian id, low byte first. For
                            ' newman entries the id is the table index plus 28672: row 5003 gives
                            ' 28675, stored as 3 then 112, since 112*256+3 = 28675.
                            .load_man_byte(128 * i) = ((.userow2(i) + 28672) - 5000) Mod 256
                            .load_man_byte(128 * i + 1) = ((.userow2(i) + 28672) - 5000) \ 256
                            ' Bytes 2 to 34 take one attribute each in a fixed order. The oldman
                            ' branch below uses the same offsets, so both kinds of player produce
                            ' the same record layout.
                            .load_man_byte(128 * i + 2) = .newman(.userow2(i) - 5000).attack1
                            .load_man_byte(128 * i + 3) = .newman(.userow2(i) - 5000).defence1
                            .load_man_byte(128 * i + 4) = .newman(.userow2(i) - 5000).balance1
                            .load_man_byte(128 * i + 5) = .newman(.userow2(i) - 5000).stamina1
                            .load_man_byte(128 * i + 6) = .newman(.userow2(i) - 5000).topspeed1
                            .load_man_byte(128 * i + 7) = .newman(.userow2(i) - 5000).acceleration1
                            .load_man_byte(128 * i + 8) = .newman(.userow2(i) - 5000).response1
                            .load_man_byte(128 * i + 9) = .newman(.userow2(i) - 5000).agility1
                            .load_man_byte(128 * i + 10) = .newman(.userow2(i) - 5000).dribble_accuracy1
                            .load_man_byte(128 * i + 11) = .newman(.userow2(i) - 5000).dribble_speed1
                            .load_man_byte(128 * i + 12) = .newman(.userow2(i) - 5000).short_pass_accuracy1
                            .load_man_byte(128 * i + 13) = .newman(.userow2(i) - 5000).short_pass_speed1
                            .load_man_byte(128 * i + 14) = .newman(.userow2(i) - 5000).long_pass_accuracy1
                            .load_man_byte(128 * i + 15) = .newman(.userow2(i) - 5000).long_pass_speed1
                            .load_man_byte(128 * i + 16) = .newman(.userow2(i) - 5000).shot_accuracy1
                            .load_man_byte(128 * i + 17) = .newman(.userow2(i) - 5000).shot_power1
                            .load_man_byte(128 * i + 18) = .newman(.userow2(i) - 5000).shot_technique1
                            .load_man_byte(128 * i + 19) = .newman(.userow2(i) - 5000).free_kick_accuracy1
                            .load_man_byte(128 * i + 20) = .newman(.userow2(i) - 5000).curling1
                            .load_man_byte(128 * i + 21) = .newman(.userow2(i) - 5000).header1
                            .load_man_byte(128 * i + 22) = .newman(.userow2(i) - 5000).jump1
                            .load_man_byte(128 * i + 23) = .newman(.userow2(i) - 5000).team_work_ability1
                            .load_man_byte(128 * i + 24) = .newman(.userow2(i) - 5000).technique1
                            .load_man_byte(128 * i + 25) = .newman(.userow2(i) - 5000).aggression1
                            .load_man_byte(128 * i + 26) = .newman(.userow2(i) - 5000).mentality1
                            .load_man_byte(128 * i + 27) = .newman(.userow2(i) - 5000).goal_keeping_skill1
                            .load_man_byte(128 * i + 28) = .newman(.userow2(i) - 5000).fitness_weak_foot_accuracy1
                            .load_man_byte(128 * i + 29) = .newman(.userow2(i) - 5000).weak_foot_frequency_consistancy1
                            .load_man_byte(128 * i + 30) = .newman(.userow2(i) - 5000).grow
                            .load_man_byte(128 * i + 31) = .newman(.userow2(i) - 5000).height1
                            .load_man_byte(128 * i + 32) = .newman(.userow2(i) - 5000).age1
                            x = .newman(.userow2(i) - 5000).specialability1
                            .load_man_byte(128 * i + 33) = .newman(.userow2(i) - 5000).specialability1
                            .load_man_byte(128 * i + 34) = .newman(.userow2(i) - 5000).specialability2

                        Else
                            ' For oldman entries the stored id is the row index plus one. Row 300
                            ' gives 301, stored as 45 then 1, since 1*256+45 = 301.
                            .load_man_byte(128 * i) = (.userow2(i) + 1) Mod 256
                            .load_man_byte(128 * i + 1) = (.userow2(i) + 1) \ 256
                            .load_man_byte(128 * i + 2) = .oldman(.userow2(i)).attack1
                            .load_man_byte(128 * i + 3) = .oldman(.userow2(i)).defence1
                            .load_man_byte(128 * i + 4) = .oldman(.userow2(i)).balance1
                            .load_man_byte(128 * i + 5) = .oldman(.userow2(i)).stamina1
                            .load_man_byte(128 * i + 6) = .oldman(.userow2(i)).topspeed1
                            .load_man_byte(128 * i + 7) = .oldman(.userow2(i)).acceleration1
                            .load_man_byte(128 * i + 8) = .oldman(.userow2(i)).response1
                            .load_man_byte(128 * i + 9) = .oldman(.userow2(i)).agility1
                            .load_man_byte(128 * i + 10) = .oldman(.userow2(i)).dribble_accuracy1
                            .load_man_byte(128 * i + 11) = .oldman(.userow2(i)).dribble_speed1
                            .load_man_byte(128 * i + 12) = .oldman(.userow2(i)).short_pass_accuracy1
                            .load_man_byte(128 * i + 13) = .oldman(.userow2(i)).short_pass_speed1
                            .load_man_byte(128 * i + 14) = .oldman(.userow2(i)).long_pass_accuracy1
                            .load_man_byte(128 * i + 15) = .oldman(.userow2(i)).long_pass_speed1
                            .load_man_byte(128 * i + 16) = .oldman(.userow2(i)).shot_accuracy1
                            .load_man_byte(128 * i + 17) = .oldman(.userow2(i)).shot_power1
                            .load_man_byte(128 * i + 18) = .oldman(.userow2(i)).shot_technique1
                            .load_man_byte(128 * i + 19) = .oldman(.userow2(i)).free_kick_accuracy1
                            .load_man_byte(128 * i + 20) = .oldman(.userow2(i)).curling1
                            .load_man_byte(128 * i + 21) = .oldman(.userow2(i)).header1
                            .load_man_byte(128 * i + 22) = .oldman(.userow2(i)).jump1
                            .load_man_byte(128 * i + 23) = .oldman(.userow2(i)).team_work_ability1
                            .load_man_byte(128 * i + 24) = .oldman(.userow2(i)).technique1
                            .load_man_byte(128 * i + 25) = .oldman(.userow2(i)).aggression1
                            .load_man_byte(128 * i + 26) = .oldman(.userow2(i)).mentality1
                            .load_man_byte(128 * i + 27) = .oldman(.userow2(i)).goal_keeping_skill1
                            .load_man_byte(128 * i + 28) = .oldman(.userow2(i)).fitness_weak_foot_accuracy1
                            .load_man_byte(128 * i + 29) = .oldman(.userow2(i)).weak_foot_frequency_consistancy1
                            .load_man_byte(128 * i + 30) = .oldman(.userow2(i)).grow
                            .load_man_byte(128 * i + 31) = .oldman(.userow2(i)).height1
                            .load_man_byte(128 * i + 32) = .oldman(.userow2(i)).age1
                            .load_man_byte(128 * i + 33) = .oldman(.userow2(i)).specialability1
                            .load_man_byte(128 * i + 34) = .oldman(.userow2(i)).specialability2
                        End If

                    Next
                End With

            ' Records for these versions carry the player's own id, names and country. Only oldman
            ' is read here, and userow2 is used as a direct oldman index with no 5000 split.
            Case "pes2008 v1.0", "pes2008 v1.1", "pes2008 v1.2"
                With formpes.a
                    .load_man_count = .userow2_count
                    ReDim .load_man_byte(.load_man_count * 128)
                    For i = 0 To .load_man_count - 1
                        ' Bytes 0 to 3 store id as a 32-bit little-endian value. An id of 70000
                        ' becomes 112, 17, 1, 0, since 1*65536 + 17*256 + 112 = 70000.
                        .load_man_byte(128 * i) = .oldman(.userow2(i)).id Mod 256
                        .load_man_byte(128 * i + 1) = (.oldman(.userow2(i)).id Mod (256 * 256)) \ 256
                        .load_man_byte(128 * i + 2) = (.oldman(.userow2(i)).id \ (256 * 256)) Mod 256
                        .load_man_byte(128 * i + 3) = .oldman(.userow2(i)).id \ (256 * 256) \ 256
                        ' The name field spans bytes 4 to 57 (54 bytes), and name_byte is copied
                        ' as stored. The next loop zero-fills the unused tail, so a 20-byte name
                        ' leaves bytes 24 to 57 at zero. When name_byte has 54 or more bytes, that
                        ' loop runs zero times.
                        For ii = 0 To .oldman(.userow2(i)).name_byte.Length - 1
                            .load_man_byte(128 * i + 4 + ii) = .oldman(.userow2(i)).name_byte(ii)
                        Next
                        For ii = .oldman(.userow2(i)).name_byte.Length To 53
                            .load_man_byte(128 * i + 4 + ii) = 0
                        Next
                        ' The back name spans bytes 58 to 73 (16 bytes) and is padded the same
                        ' way: a 10-byte back name leaves bytes 68 to 73 zeroed by the following
                        ' loop.
                        For ii = 0 To .oldman(.userow2(i)).backname_byte.Length - 1
                            .load_man_byte(128 * i + 58 + ii) = .oldman(.userow2(i)).backname_byte(ii)
                        Next
                        For ii = .oldman(.userow2(i)).backname_byte.Length To 15
                            .load_man_byte(128 * i + 58 + ii) = 0
                        Next

                        ' Attributes start at byte 74, in the same order the older layout stores
                        ' from byte 2. Each one sits 72 bytes further into the record.
                        .load_man_byte(128 * i + 74) = .oldman(.userow2(i)).attack1
                        .load_man_byte(128 * i + 75) = .oldman(.userow2(i)).defence1
                        .load_man_byte(128 * i + 76) = .oldman(.userow2(i)).balance1
                        .load_man_byte(128 * i + 77) = .oldman(.userow2(i)).stamina1
                        .load_man_byte(128 * i + 78) = .oldman(.userow2(i)).topspeed1
                        .load_man_byte(128 * i + 79) = .oldman(.userow2(i)).acceleration1
                        .load_man_byte(128 * i + 80) = .oldman(.userow2(i)).response1
                        .load_man_byte(128 * i + 81) = .oldman(.userow2(i)).agility1
                        .load_man_byte(128 * i + 82) = .oldman(.userow2(i)).dribble_accuracy1
                        .load_man_byte(128 * i + 83) = .oldman(.userow2(i)).dribble_speed1
                        .load_man_byte(128 * i + 84) = .oldman(.userow2(i)).short_pass_accuracy1
                        .load_man_byte(128 * i + 85) = .oldman(.userow2(i)).short_pass_speed1
                        .load_man_byte(128 * i + 86) = .oldman(.userow2(i)).long_pass_accuracy1
                        .load_man_byte(128 * i + 87) = .oldman(.userow2(i)).long_pass_speed1
                        .load_man_byte(128 * i + 88) = .oldman(.userow2(i)).shot_accuracy1
                        .load_man_byte(128 * i + 89) = .oldman(.userow2(i)).shot_power1
                        .load_man_byte(128 * i + 90) = .oldman(.userow2(i)).shot_technique1
                        .load_man_byte(128 * i + 91) = .oldman(.userow2(i)).free_kick_accuracy1
                        .load_man_byte(128 * i + 92) = .oldman(.userow2(i)).curling1
                        .load_man_byte(128 * i + 93) = .oldman(.userow2(i)).header1
                        .load_man_byte(128 * i + 94) = .oldman(.userow2(i)).jump1
                        .load_man_byte(128 * i + 95) = .oldman(.userow2(i)).team_work_ability1
                        .load_man_byte(128 * i + 96) = .oldman(.userow2(i)).technique1
                        .load_man_byte(128 * i + 97) = .oldman(.userow2(i)).aggression1
                        .load_man_byte(128 * i + 98) = .oldman(.userow2(i)).mentality1
                        .load_man_byte(128 * i + 99) = .oldman(.userow2(i)).goal_keeping_skill1
                        .load_man_byte(128 * i + 100) = .oldman(.userow2(i)).fitness_weak_foot_accuracy1
                        .load_man_byte(128 * i + 101) = .oldman(.userow2(i)).weak_foot_frequency_consistancy1
                        .load_man_byte(128 * i + 102) = .oldman(.userow2(i)).grow
                        .load_man_byte(128 * i + 103) = .oldman(.userow2(i)).height1
                        ' Country occupies byte 104, between height and age, and the older layout
                        ' has no such field. Age and the two special-ability bytes therefore sit
                        ' one place later than the straight 72-byte shift would give. Bytes 108 to
                        ' 127 of each record stay zero.
                        .load_man_byte(128 * i + 104) = .oldman(.userow2(i)).country
                        .load_man_byte(128 * i + 105) = .oldman(.userow2(i)).age1
                        .load_man_byte(128 * i + 106) = .oldman(.userow2(i)).specialability1
                        .load_man_byte(128 * i + 107) = .oldman(.userow2(i)).specialability2
                    Next
                End With

        End Select

        ' The old file is deleted before the new bytes are written, so a failing write leaves no
        ' file behind. DeleteFile runs only when the file is already there.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\res\KONAMI\" & game_choice & "\MLability.res") Then My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath & "\res\KONAMI\" & game_choice & "\MLability.res")
        ' With append set to False, WriteAllBytes writes the whole buffer, including the trailing
        ' byte, in one call. game_choice becomes a folder name exactly as written, spaces and dots
        ' included, for example res\KONAMI\pes2008 v1.1\MLability.res under the application
        ' directory.
        My.Computer.FileSystem.WriteAllBytes(My.Application.Info.DirectoryPath & "\res\KONAMI\" & game_choice & "\MLability.res", formpes.a.load_man_byte, False)
    End Sub


End Class
