' Writes the edited player and team data held in a back into the loaded save image, then saves the
' image to a file the user picks, using the layout chosen by game_choice. For pes2009, each player
' and team field is written at fixed offsets into a.savefile_byte. For pes2010, each player's
' prepared 220-byte lp block is copied into a.savefile2_byte, but only when an a.writetype flag is
' set. In both cases the checksum is rebuilt by writing the checksummed tail to a temporary file
' in My Documents, hashing it with CRC32.GetCrc32, storing the result least significant byte first
' in the image and deleting the file. When game_choice matches neither case, nothing happens.
Partial Public Class Formpes2009
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both branches only overwrite the offsets named below in a buffer already filled from the
    ''' opened file, so every byte no edit touches keeps its loaded value.
    ''' </summary>
    Private Sub 保存edit存档ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存edit存档ToolStripMenuItem.Click
        'save
        Select Case game_choice
            Case "pes2009"
                Dim i As Int16

                Dim no As Int16
                Dim j As Int16
                Dim k As Int16

                Dim name_i As Int16
                Dim backname_i As Int16
                Dim save_i As UInt32
                '****************************************************
                '**P09 all players information******************************************************
                '****************************************************
                For i = 0 To 6658
                    'id
                    a.savefile_byte(288 + i * 216) = (a.man(i).id Mod &H100)
                    ' Together with the byte above, bytes 288-291 of each 216-byte player record
                    ' hold the id least significant byte first; an id of &H12345 becomes &H45,
                    ' &H23, &H01, &H00.
                    a.savefile_byte(289 + i * 216) = (a.man(i).id Mod &H10000) \ &H100
                    a.savefile_byte(290 + i * 216) = (a.man(i).id Mod &H1000000) \ &H10000
                    a.savefile_byte(291 + i * 216) = (a.man(i).id) \ &H1000000

                    'save familyname
                    For name_i = 0 To a.man(i).name_byte.Length - 1
                        ' The name bytes are copied as they are, with no encoding or length check
                        ' done here.
                        a.savefile_byte(338 + i * 216 + name_i) = a.man(i).name_byte(name_i)
                    Next name_i
                    ' Zero-filling up to index 47 clears whatever a longer name left in the field;
                    ' for a name of 48 bytes or more this range is empty.
                    For name_i = a.man(i).name_byte.Length To 47
                        a.savefile_byte(338 + i * 216 + name_i) = &H0
                    Next name_i

                    'save backname
                    For backname_i = 0 To a.man(i).backname_byte.Length - 1
                        a.savefile_byte(384 + i * 216 + backname_i) = a.man(i).backname_byte(backname_i)
                    Next backname_i
                    ' The back name field gets the same treatment, padded with zeros up to 16
                    ' bytes.
                    For backname_i = a.man(i).backname_byte.Length To 15
                        a.savefile_byte(384 + i * 216 + backname_i) = &H0
                    Next backname_i
                    ' Each attribute takes one byte, stored as is; if a value does not fit a byte,
                    ' the conversion to Byte throws.
                    a.savefile_byte(404 + i * 216) = a.man(i).habitual_foot1 'Habitual foot
                    a.savefile_byte(405 + i * 216) = a.man(i).started_position1 'Started position
                    a.savefile_byte(406 + i * 216) = a.man(i).attack1 'Attack
                    a.savefile_byte(407 + i * 216) = a.man(i).defence1 'Defence
                    a.savefile_byte(408 + i * 216) = a.man(i).balance1 'Balance
                    a.savefile_byte(409 + i * 216) = a.man(i).stamina1 'Stamina
                    a.savefile_byte(410 + i * 216) = a.man(i).topspeed1 'Top speed
                    a.savefile_byte(411 + i * 216) = a.man(i).acceleration1 'Acceleration
                    a.savefile_byte(412 + i * 216) = a.man(i).response1 'Response
                    a.savefile_byte(413 + i * 216) = a.man(i).agility1 'Agility

                    a.savefile_byte(414 + i * 216) = a.man(i).dribble_accuracy1 'Dribble accuracy
                    a.savefile_byte(415 + i * 216) = a.man(i).dribble_speed1 'Dribble speed
                    a.savefile_byte(416 + i * 216) = a.man(i).short_pass_accuracy1 'Short pass accuracy
                    a.savefile_byte(417 + i * 216) = a.man(i).short_pass_speed1 'Short pass speed
                    a.savefile_byte(418 + i * 216) = a.man(i).long_pass_accuracy1 'Long pass accuracy
                    a.savefile_byte(419 + i * 216) = a.man(i).long_pass_speed1 'Long pass speed
                    a.savefile_byte(420 + i * 216) = a.man(i).shot_accuracy1 'Shot accuracy
                    a.savefile_byte(421 + i * 216) = a.man(i).shot_power1 'Shot power
                    a.savefile_byte(422 + i * 216) = a.man(i).shot_technique1 'Shot technique
                    a.savefile_byte(423 + i * 216) = a.man(i).free_kick_accuracy1 'Free kick accuracy
                    a.savefile_byte(424 + i * 216) = a.man(i).curling1 'Curling
                    a.savefile_byte(425 + i * 216) = a.man(i).header1 'Heading
                    a.savefile_byte(426 + i * 216) = a.man(i).jump1 'Jump

                    a.savefile_byte(427 + i * 216) = a.man(i).team_work_ability1 'Team work ability
                    a.savefile_byte(428 + i * 216) = a.man(i).technique1 'Technique
                    a.savefile_byte(429 + i * 216) = a.man(i).aggression1 'Aggression
                    a.savefile_byte(430 + i * 216) = a.man(i).mentality1 'Mentality
                    a.savefile_byte(431 + i * 216) = a.man(i).goal_keeping_skill1 'Goal-keeping skill
                    a.savefile_byte(433 + i * 216) = a.man(i).fitness_weak_foot_accuracy1 'Weak foot accuracy
                    a.savefile_byte(432 + i * 216) = a.man(i).weak_foot_frequency_consistancy1 'Weak foot frequency
                    a.savefile_byte(434 + i * 216) = a.man(i).specialability1 'Special ability 1
                    a.savefile_byte(436 + i * 216) = a.man(i).specialability2 'Special ability 2
                    a.savefile_byte(438 + i * 216) = a.man(i).grow 'Type
                    a.savefile_byte(444 + i * 216) = a.man(i).height1 'Height
                    a.savefile_byte(445 + i * 216) = a.man(i).weight1 'Weight
                    ' Country takes two bytes, least significant first: 419 (&H1A3) is written as
                    ' &HA3, then &H01.
                    a.savefile_byte(500 + i * 216) = a.man(i).country Mod &H100 'Country
                    a.savefile_byte(501 + i * 216) = a.man(i).country \ &H100
                    a.savefile_byte(502 + i * 216) = a.man(i).age1 'Age
                Next i
                '****************************************************
                '**P09 all team information********************************************************
                '****************************************************
                For no = 0 To 257
                    'save team
                    For j = 0 To a.team(no).name_byte.Length - 1
                        ' The 258 team records of 576 bytes start at 1568504; each gets a name
                        ' zero-padded to 64 bytes.
                        a.savefile_byte(1568504 + 576 * no + j) = a.team(no).name_byte(j)
                    Next j
                    For j = a.team(no).name_byte.Length To 63
                        a.savefile_byte(1568504 + 576 * no + j) = &H0
                    Next j
                    ' Only the first three abbreviation bytes are written, at record offset 70
                    ' (1568574-1568576 for team 0), so abbreviate_byte must hold at least three.
                    For k = 0 To 2
                        a.savefile_byte(1568574 + 576 * no + k) = a.team(no).abbreviate_byte(k)
                    Next k
                Next no

                ' A second table of 323 records, 156 bytes each from 1717110, takes name0_byte and
                ' abbreviate0_byte in the same layout, so a.team must have at least 323 entries.
                For no = 0 To 322
                    'save team_byte
                    For j = 0 To a.team(no).name0_byte.Length - 1
                        a.savefile_byte(1717110 + 156 * no + j) = a.team(no).name0_byte(j)
                    Next j
                    For j = a.team(no).name0_byte.Length To 63
                        a.savefile_byte(1717110 + 156 * no + j) = &H0
                    Next j
                    For k = 0 To 2
                        a.savefile_byte(1717180 + 156 * no + k) = a.team(no).abbreviate0_byte(k)
                    Next k
                Next no

                '************************************************************************************************************
                '*P09delete 256byte & new bin save
                '************************************************************************************************************
                ReDim a.savefile1_byte(a.savefile_byte.Length - 256 - 1)
                ' The checksum covers everything from byte 256 on; copy index save_i is image byte
                ' save_i + 256.
                For save_i = 0 To a.savefile1_byte.Length - 1
                    a.savefile1_byte(save_i) = a.savefile_byte(save_i + 256)
                Next save_i
                ' Copy bytes 8-11 are image bytes 264-267, where the checksum is stored. They are
                ' zeroed in the copy so the old value stays out of the hash, and the image itself
                ' is left alone.
                For i = 8 To 11
                    a.savefile1_byte(i) = &H0
                Next i

                ' CRC32.GetCrc32 is given a path, so the region goes through a temporary file,
                ' overwriting any file of that name.
                My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2009_EDIT01.bin", a.savefile1_byte, False)

                '************************************************************************************************************
                '*P09 crc32 and write PES2009_EDIT01.bin
                '************************************************************************************************************
                crc32_int = CRC32.GetCrc32(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2009_EDIT01.bin")
                ' Padding keeps four hex pairs even with leading zeros: &H1A2B3C4D gives
                ' "1A2B3C4D", stored as 4D, 3C, 2B, 1A in bytes 264-267.
                Dim crc32_hex As String = Hex(crc32_int).PadLeft(8, "0"c)
                ' The "&h" prefix makes the string-to-Byte conversion read the pair as
                ' hexadecimal.
                a.savefile_byte(264) = "&h" & Mid(crc32_hex, 7, 2)
                a.savefile_byte(265) = "&h" & Mid(crc32_hex, 5, 2)
                a.savefile_byte(266) = "&h" & Mid(crc32_hex, 3, 2)
                a.savefile_byte(267) = "&h" & Mid(crc32_hex, 1, 2)
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2009_EDIT01.bin")

                ' The dialog proposes the opened file's name. On cancel nothing is written, but
                ' the field and checksum changes stay in the buffer.
                savefiledialog.FileName = openfiledialog.FileName
                savefiledialog.Filter = "*.bin|*.bin"

                If savefiledialog.ShowDialog = DialogResult.OK Then
                    My.Computer.FileSystem.WriteAllBytes(savefiledialog.FileName, a.savefile_byte, False)
                End If

            Case "pes2010"
                Dim k As Int32
                Dim a1 As Int16
                Dim i As Int16
                Dim save_i As UInt32
                Dim pad_i As Int32
                'save all player information
                If a.writetype.alleditman = 1 _
                    Or a.writetype.alleditman_add = 1 _
                    Or a.writetype.teameditman = 1 _
                    Or a.writetype.teameditman_add = 1 _
                    Then
                    ' When a flag is set, 8158 player blocks of 220 bytes are copied from offset
                    ' 416, so each lp must hold at least 220 bytes.
                    For k = 0 To 8157
                        For a1 = 0 To 219
                            a.savefile2_byte(416 + 220 * k + a1) = a.man(k).lp(a1)
                        Next a1
                    Next k
                    ' Clearing the flags makes a later save skip this copy until an edit sets one
                    ' again; the buffer already holds the copied blocks.
                    a.writetype.alleditman = 0
                    a.writetype.alleditman_add = 0
                    a.writetype.teameditman = 0
                    a.writetype.teameditman_add = 0
                End If
                '************************************************************************************************************
                '*P10delete 384byte & new bin save
                '************************************************************************************************************
                ReDim a.savefile1_byte(a.savefile2_byte.Length - 384 - 1)
                ' Dropping 384 bytes gives the region for the inner checksum; copy index save_i is
                ' image byte save_i + 384.
                For save_i = 0 To a.savefile1_byte.Length - 1
                    a.savefile1_byte(save_i) = a.savefile2_byte(save_i + 384)
                Next save_i
                ' After dropping 384 bytes, bytes 8-11 map to savefile2_byte 392-395, the second
                ' checksum field, zeroed so the checksum leaves itself out. The first checksum
                ' below covers these bytes, so the second is taken before it.
                For i = 8 To 11
                    a.savefile1_byte(i) = &H0
                Next i
                My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_EDIT.bin", a.savefile1_byte, False)

                '************************************************************************************************************
                '*P10 crc32 save and write PES2010_EDIT.bin
                crc32_int = CRC32.GetCrc32(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_EDIT.bin")
                crc32_str = Hex(crc32_int)
                If crc32_str.Length < 8 Then
                    ' For a six-digit hex string, pad_i runs 0 to 1 and prepends two zeros, giving
                    ' eight digits.
                    For pad_i = 0 To 7 - crc32_str.Length
                        crc32_str = "0" & crc32_str
                    Next
                End If
                ' The inner checksum goes to bytes 392-395, least significant byte first, the same
                ' order as the outer one.
                a.savefile2_byte(392) = "&h" & Mid(crc32_str, 7, 2)
                a.savefile2_byte(393) = "&h" & Mid(crc32_str, 5, 2)
                a.savefile2_byte(394) = "&h" & Mid(crc32_str, 3, 2)
                a.savefile2_byte(395) = "&h" & Mid(crc32_str, 1, 2)
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_EDIT.bin")

                '**********************************************************
                '*P10delete 256byte & new bin save
                ReDim a.savefile1_byte(a.savefile2_byte.Length - 256 - 1)
                ' The outer pass repeats the pes2009 method over bytes 256 on, so the new inner
                ' checksum sits at copy bytes 136-139 and is hashed.
                For save_i = 0 To a.savefile1_byte.Length - 1
                    a.savefile1_byte(save_i) = a.savefile2_byte(save_i + 256)
                Next save_i
                ' Copy bytes 8-11 are now image bytes 264-267, the outer checksum field.
                For i = 8 To 11
                    a.savefile1_byte(i) = &H0
                Next i

                ' The temporary name is reused; the earlier file was already deleted, and
                ' WriteAllBytes with append False would overwrite it anyway.
                My.Computer.FileSystem.WriteAllBytes(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_EDIT.bin", a.savefile1_byte, False)

                crc32_int = CRC32.GetCrc32(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_EDIT.bin")
                crc32_str = Hex(crc32_int)
                If crc32_str.Length < 8 Then
                    For pad_i = 0 To 7 - crc32_str.Length
                        crc32_str = "0" & crc32_str
                    Next
                End If
                ' The outer checksum is written last, so no later change can leave it stale before
                ' the image is saved.
                a.savefile2_byte(264) = "&h" & Mid(crc32_str, 7, 2)
                a.savefile2_byte(265) = "&h" & Mid(crc32_str, 5, 2)
                a.savefile2_byte(266) = "&h" & Mid(crc32_str, 3, 2)
                a.savefile2_byte(267) = "&h" & Mid(crc32_str, 1, 2)
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\PES2010_EDIT.bin")

                savefiledialog.FileName = openfiledialog.FileName
                savefiledialog.Filter = "*.bin|*.bin"
                If savefiledialog.ShowDialog = DialogResult.OK Then
                    ' What gets saved is savefile2_byte, the full image with both checksums, not
                    ' the trimmed copy that was hashed.
                    My.Computer.FileSystem.WriteAllBytes(savefiledialog.FileName, a.savefile2_byte, False)
                End If
        End Select

    End Sub

End Class
