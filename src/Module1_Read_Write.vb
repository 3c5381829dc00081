' Moves a memory image between the byte array ReadData, Form1's controls and disk. Channel CK
' lives in row CK + 5: receive frequency in bytes 4 to 7, transmit frequency in 8 to 11, tone
' codes in 12 to 15 and a flag byte at 16. Row 21 holds general settings and row 22 the password.
' FILE_READ fills the array and then refreshes the grid and list, while FILE_WRITE stores the
' typed password before saving.
Option Strict Off
Option Explicit On
Module Module1_Read_Write

    ''' <summary>
    ''' Set by WRITEMIMA: True when both password boxes held the same text and the password bytes
    ''' were cleared to FF, False after a normal change.
    ''' </summary>
    Public MIMACLEAR As Boolean = False
    ''' <summary>
    ''' Pads values below 16 to two digits, so 10 gives "0A" and 200 gives "C8". Four results
    ''' therefore join into a fixed eight-digit string.
    ''' </summary>
    Function NUMtoHEX(ByVal num As Integer) As String
        Dim N As String
        If num < 16 Then
            N = "0" & Hex(num)
            NUMtoHEX = Replace(N, " ", "")
        Else
            N = Hex(num)
            NUMtoHEX = Replace(N, " ", "")
        End If
    End Function
    Sub RD_READ()
        Dim CK As Integer
        Dim CS As String
        Dim QDCS As Byte
        Try
            Form1.ListBox1.Items.Clear()
            For CK = 0 To 15
                CS = "[" & CK & "] "
                QDCS = ReadData(CK + 5, 16)
                CS = CS & NUMtoHEX(QDCS)
                ' Bit value 2 of the flag byte picks the label. Example: flag byte 0x12 has that
                ' bit set, so channel 0 is listed as "[0] 12 关闭". An exception ends the listing
                ' with only the rows added so far.
                If (QDCS And 2) = 0 Then
                    CS = CS & " 打开"
                Else
                    CS = CS & " 关闭"
                End If
                Form1.ListBox1.Items.Add(CS)
            Next
        Catch ex As Exception
        End Try

    End Sub


    Sub ReadToLoad()
        Dim CK As Integer, FQ1 As String, FQ2 As String, MO1 As String, CT As String, NLQWS As Byte
        Dim BandIndex As Integer, FQ As Single
        For CK = 0 To Form1.DGV.Rows.Count - 1
            ' Bytes are joined from 7 down to 4, so the value is stored little-endian. Example:
            ' bytes 4 to 7 = 80 DE 80 02 give "0280DE80" = 42000000, which is shown as 420.00000.
            FQ1 = NUMtoHEX(ReadData(CK + 5, 7)) & NUMtoHEX(ReadData(CK + 5, 6)) & NUMtoHEX(ReadData(CK + 5, 5)) & NUMtoHEX(ReadData(CK + 5, 4))
            FQ2 = NUMtoHEX(ReadData(CK + 5, 11)) & NUMtoHEX(ReadData(CK + 5, 10)) & NUMtoHEX(ReadData(CK + 5, 9)) & NUMtoHEX(ReadData(CK + 5, 8))
            ' NLQWS is 1 when flag bit value 2 is set. It selects how this row's frequencies and
            ' tones are encoded.
            NLQWS = (ReadData(CK + 5, 16) And 2) \ 2

            If NLQWS <> 0 Then
                '数字
                If FQ1 = "FFFFFFFF" Then
                    Form1.DGV.Item(1, CK).Value = Nothing
                Else
                    FQ = CDbl("&H" & FQ1) / 100000

                    ' When the frequency lies outside the current limits, ComboBox1 is stepped
                    ' from index 0 to Com1Max - 1. The loop stops at the first index after which
                    ' the check passes; if none passes, the last index stays selected.
                    If RXFQMin <= FQ And FQ <= RXFQMax Then
                    Else
                        For BandIndex = 0 To Com1Max - 1
                            Form1.CB1index = BandIndex
                            Form1.ComboBox1.SelectedIndex = BandIndex
                            If RXFQMin <= FQ And FQ <= RXFQMax Then
                                Exit For
                            End If
                        Next
                    End If
                    Form1.DGV.Item(1, CK).Value = Format(CDbl("&H" & FQ1) / 100000, "000.00000")
                End If

                If FQ2 = "FFFFFFFF" Then
                    Form1.DGV.Item(3, CK).Value = Nothing
                Else
                    Form1.DGV.Item(3, CK).Value = Format(CDbl("&H" & FQ2) / 100000, "000.00000")
                End If
                '数字
            Else
                ' In this mode, all-zero bytes as well as all-FF bytes mean an empty channel.
                If FQ1 = "FFFFFFFF" Or FQ1 = "00000000" Then
                    Form1.DGV.Item(1, CK).Value = Nothing
                Else
                    'MHZ模式
                    FQ1 = "&H" & FQ1
                    ' If the text does not convert, the cell is blanked and the RX bytes 4 to 7 are
                    ' set to FF. The rest of the channel, including tones and flags, is skipped.
                    Try
                        Form1.DGV.Item(1, CK).Value = Format(CInt(FQ1) / 100000, "000.00000")
                    Catch
                        Form1.DGV.Item(1, CK).Value = ""
                        ReadData(CK + 5, 4) = &HFF
                        ReadData(CK + 5, 5) = &HFF
                        ReadData(CK + 5, 6) = &HFF
                        ReadData(CK + 5, 7) = &HFF
                        Continue For
                    End Try
                    'MHZ模式

                End If
                ' In this mode the transmit column always mirrors the receive column.
                Form1.DGV.Item(3, CK).Value = Form1.DGV.Item(1, CK).Value
            End If
            '-------------------------------------------------------------
            If Form1.DGV.Item(1, CK).Value <> Nothing Then
                Forminit = True
                ' By default each tone code is read high byte first as four hex digits: byte 13
                ' then 12, and byte 15 then 14.
                CT = NUMtoHEX(ReadData(CK + 5, 13)) & NUMtoHEX(ReadData(CK + 5, 12))
                MO1 = NUMtoHEX(ReadData(CK + 5, 15)) & NUMtoHEX(ReadData(CK + 5, 14))
                If NLQWS = 0 Then
                    ' Here each code has three digits: the low byte plus the low nibble of the
                    ' high byte. Example: byte 12 = 0x12 and byte 13 = 0x34 give "124". The
                    ' six-digit pair goes to column 12, and both tone columns are locked as OFF.
                    CT = NUMtoHEX(ReadData(CK + 5, 12)) & Hex(ReadData(CK + 5, 13) And 15)
                    MO1 = NUMtoHEX(ReadData(CK + 5, 14)) & Hex(ReadData(CK + 5, 15) And 15)

                    Form1.DGV.Item(12, CK).Value = CT + MO1
                    Form1.DGV.Item(2, CK).Value = "OFF"
                    Form1.DGV.Item(4, CK).Value = "OFF"
                    Form1.DGV.Item(2, CK).ReadOnly = True
                    Form1.DGV.Item(4, CK).ReadOnly = True

                    Form1.DGV.Rows(CK).Cells(2).Style.BackColor = Color.Gray
                    Form1.DGV.Rows(CK).Cells(4).Style.BackColor = Color.Gray
                Else
                    Form1.DGV.Item(12, CK).Value = ""
                    Form1.DGV.Item(2, CK).ReadOnly = False
                    Form1.DGV.Item(4, CK).ReadOnly = False
                    Form1.DGV.Rows(CK).Cells(2).Style.BackColor = Color.White
                    Form1.DGV.Rows(CK).Cells(4).Style.BackColor = Color.White
                    ' The first hex digit picks the format. "0" and unlisted digits read the code
                    ' as tenths, so "0885" becomes 88.5. For "8" and "C", the last three digits go
                    ' to TenToEight as a number and the result is wrapped as D...N or D...I. "F"
                    ' means OFF.
                    Select Case Left(CT, 1)
                        Case "0"
                            CT = Format(Val(CT) / 10, "0.0")
                        Case "8"
                            CT = Replace("D" & TenToEight(Val("&H" & Mid(CT, 2, 3))) & "N", " ", "")
                        Case "C"
                            CT = Replace("D" & TenToEight(Val("&H" & Mid(CT, 2, 3))) & "I", " ", "")
                        Case "F"
                            CT = "OFF"
                        Case Else
                            CT = Format(Val(CT) / 10, "0.0")
                    End Select

                    Form1.DGV.Item(2, CK).Value = CT
                    Select Case Left(MO1, 1)
                        Case "0"
                            MO1 = Format(Val(MO1) / 10, "0.0")
                        Case "8"
                            MO1 = Replace("D" & TenToEight(Val("&H" & Mid(MO1, 2, 3))) & "N", " ", "")
                        Case "C"
                            MO1 = Replace("D" & TenToEight(Val("&H" & Mid(MO1, 2, 3))) & "I", " ", "")
                        Case "F"
                            MO1 = "OFF"
                        Case Else
                            MO1 = Format(Val(MO1) / 10, "0.0")
                    End Select
                    Form1.DGV.Item(4, CK).Value = MO1
                End If

                Forminit = False
                ' Each remaining flag bit picks item 0 or 1 of its column's list: bit values 16,
                ' 8, 4, 1, 32, 64 and 128 map to columns 5 to 11. Bit value 2 is left out because
                ' it selects the mode.
                Form1.DGV.Item(5, CK).Value = Form1.Column6.Items((ReadData(CK + 5, 16) And 16) \ 16)
                Form1.DGV.Item(6, CK).Value = Form1.Column7.Items((ReadData(CK + 5, 16) And 8) \ 8)
                Form1.DGV.Item(7, CK).Value = Form1.Column8.Items((ReadData(CK + 5, 16) And 4) \ 4)
                Form1.DGV.Item(8, CK).Value = Form1.Column9.Items((ReadData(CK + 5, 16) And 1) \ 1)
                Form1.DGV.Item(9, CK).Value = Form1.Column10.Items((ReadData(CK + 5, 16) And 32) \ 32)
                Form1.DGV.Item(10, CK).Value = Form1.Column11.Items((ReadData(CK + 5, 16) And 64) \ 64)
                Form1.DGV.Item(11, CK).Value = Form1.Column12.Items((ReadData(CK + 5, 16) And 128) \ 128)

            End If
        Next
        With Form1
            ' Byte 4 of row 21 packs several settings. Example: 0x4E checks CheckBox1 (bit 2),
            ' clears CheckBox2 (bit 1), gives ComboBox8 index 3 (mask 12 divided by 4) and gives
            ' ComboBox7 index 1 (bit 64).
            .CheckBox1.Checked = (ReadData(21, 4) And 2) <> 0
            .CheckBox2.Checked = (ReadData(21, 4) And 1) <> 0
            Try
                .ComboBox8.SelectedIndex = (ReadData(21, 4) And 12) \ 4
            Catch ex As Exception
                .ComboBox8.SelectedIndex = 0

            End Try

            Try
                .ComboBox7.SelectedIndex = (ReadData(21, 4) And 64) \ 64
            Catch ex As Exception
                .ComboBox7.SelectedIndex = 0
            End Try
            Try
                ' A byte beyond a combo box's item count makes SelectedIndex throw, so each of
                ' these settings falls back to index 0.
                .ComboBox2.SelectedIndex = ReadData(21, 5)
            Catch ex As Exception
                .ComboBox2.SelectedIndex = 0
            End Try

            Try
                .ComboBox3.SelectedIndex = ReadData(21, 6)
            Catch ex As Exception
                .ComboBox3.SelectedIndex = 0
            End Try
            Try
                .ComboBox4.SelectedIndex = ReadData(21, 7)
            Catch ex As Exception
                .ComboBox4.SelectedIndex = 0
            End Try
            Try
                .ComboBox5.SelectedIndex = ReadData(21, 8)
            Catch ex As Exception
                .ComboBox5.SelectedIndex = 0
            End Try
            Try
                .ComboBox9.SelectedIndex = ReadData(21, 11)
            Catch ex As Exception
                .ComboBox9.SelectedIndex = 0
            End Try
            Try
                .ComboBox10.SelectedIndex = ReadData(21, 13)
            Catch ex As Exception
                .ComboBox10.SelectedIndex = 0
            End Try
            Try
                .ComboBox11.SelectedIndex = ReadData(21, 12)
            Catch ex As Exception
                .ComboBox11.SelectedIndex = 0
            End Try
            Try
                .ComboBox12.SelectedIndex = ReadData(21, 14)
            Catch ex As Exception
                .ComboBox12.SelectedIndex = 0
            End Try
        End With
    End Sub
    Sub DGV12_SET1(ByVal Z As Integer, ByVal JS As String)
        Try
            ' JS holds two four-digit hex codes, high byte first. Example: "08851234" puts 0x08 in
            ' byte 13, 0x85 in 12, 0x12 in 15 and 0x34 in 14. A blank half leaves its bytes
            ' unchanged, and a non-hex half stops the remaining writes.
            If Trim(Mid(JS, 1, 4)) <> "" Then '发射CT
                ReadData(Z + 5, 13) = CByte("&H" & Mid(JS, 1, 2))
                ReadData(Z + 5, 12) = CByte("&H" & Mid(JS, 3, 2))
            End If
            If Trim(Mid(JS, 5, 4)) <> "" Then '接收CT
                ReadData(Z + 5, 15) = CByte("&H" & Mid(JS, 5, 2))
                ReadData(Z + 5, 14) = CByte("&H" & Mid(JS, 7, 2))
            End If
        Catch ex As Exception

        End Try
    End Sub


    Function ToneCodeInvalid(ByVal bm As String) As Boolean


        ' Decodes the code as ReadToLoad does, but only exactly "FFFF" becomes OFF; other codes
        ' starting with F are read as tenths. The result is True unless the text matches one of
        ' CTCIndex entries 0 to 258.
        If bm = "FFFF" Then
            bm = "OFF"
        Else
            Select Case Left(bm, 1)
                Case "0"
                    bm = Format(Val(bm) / 10, "0.0")

                Case "8"
                    bm = Replace("D" & TenToEight(Val("&H" & Mid(bm, 2, 3))) & "N", " ", "")

                Case "C"
                    bm = Replace("D" & TenToEight(Val("&H" & Mid(bm, 2, 3))) & "I", " ", "")
                Case Else
                    bm = Format(Val(bm) / 10, "0.0")

            End Select
        End If
        For z As Integer = 0 To 258
            If CTCIndex(z) = bm Then
                ToneCodeInvalid = False
                Exit Function
            End If
        Next
        ToneCodeInvalid = True
    End Function
    Sub WRITEMIMA()
        ' With TextBox2 empty, TextBox1 is stored as one MCodeWRITE byte per character from byte
        ' 4, then FF up to byte 16. Example: "1234" fills bytes 4 to 7 and pads 8 to 16.
        If Form1.TextBox2.Text = "" Then
            Dim I As Integer
            For I = 1 To Len(Form1.TextBox1.Text)
                ReadData(22, 3 + I) = MCodeWRITE(Mid(Form1.TextBox1.Text, I, 1))
            Next
            For I = Len(Form1.TextBox1.Text) + 1 To 13
                ReadData(22, 3 + I) = &HFF
            Next
        Else
            Dim I As Integer
            ' Equal text in both boxes clears the password: bytes 4 to 11 become FF and MIMACLEAR
            ' records the clear.
            If Form1.TextBox1.Text = Form1.TextBox2.Text Then
                For I = 1 To 8
                    ReadData(22, 3 + I) = &HFF

                Next
                MIMACLEAR = True
                Exit Sub
            Else
                MIMACLEAR = False
            End If
            For I = 1 To Len(Form1.TextBox2.Text)
                ReadData(22, 3 + I) = MCodeWRITE(Mid(Form1.TextBox2.Text, I, 1))
            Next
            For I = Len(Form1.TextBox2.Text) + 1 To 13
                ReadData(22, 3 + I) = &HFF
            Next
        End If
    End Sub

    Sub FILE_READ(ByVal FileName As String)
        Dim B() As Byte = IO.File.ReadAllBytes(FileName)
        ' The file must be exactly as long as ReadData; otherwise a message is shown and the array
        ' is left unchanged.
        If B.Length <> ReadData.Length Then
            MsgboxCH("文件错误", vbExclamation)
            Exit Sub
        End If
        ' BlockCopy copies in the array's memory order, so the file is the array flattened row by
        ' row.
        Buffer.BlockCopy(B, 0, ReadData, 0, B.Length)
        ReadToLoad()
        RD_READ()
    End Sub

    Sub FILE_WRITE(ByVal FileName As String)
        ' Runs first so the password bytes match the text boxes before the array is copied.
        WRITEMIMA()
        Dim B(ReadData.Length - 1) As Byte
        Buffer.BlockCopy(ReadData, 0, B, 0, B.Length)
        IO.File.WriteAllBytes(FileName, B)
    End Sub

End Module
