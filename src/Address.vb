''' <summary>
''' Reads and writes controller memory through the shared DataBytes buffer and the PageData string
''' that a read fills. Each read routine places request bytes in DataBytes, calls PageReadData, and
''' decodes PageData either byte by byte or as little-endian 16-bit words. DisplayMemory formats the
''' bytes it reads as rows in lstData. ChangeRXDAddress turns form fields into a single-byte write
''' through WriteOneByte. The two Read routines fill the Expansion and EGTBuffer arrays, and an
''' error during a read leaves the list or array partly filled.
''' </summary>
Module Address
    Public Sub DisplayMemory()
        On Error GoTo WriteState

        Dim sLine As String
        Dim MonValHex As String
        Dim i As Short, j As Integer, BytesToDisplay As Short
        Dim iData As Integer
        Dim t As Short
        Dim k0rData As Integer

        ' The monitor address is split into a low and a high byte, so address 4660 gives 4660 Mod
        ' 256 = 52 and Int(4660/256) = 18.
        DataBytes(0) = MonitorReadAddress Mod 256
        DataBytes(1) = Int(MonitorReadAddress / 256)
        DataBytes(2) = 63
        DataBytes(3) = 0
        DataBytes(4) = 0
        DataBytes(5) = MonitorReadBlock

        frmMDIForm.lstData.Items.Clear()

        If PageReadData() Then
            sLine = "Address" & vbTab & "Byte" & vbTab & "Word" & vbTab & "Hex" & vbTab & "Binary" & vbTab & vbTab & "Ascii"
            frmMDIForm.lstData.Items.Add(sLine)

            ' One row is shown per 15 units of list height, capped at 64, so a list 600 high gives
            ' 40 rows.
            BytesToDisplay = frmMDIForm.lstData.Height / 15
            If BytesToDisplay > 64 Then 'avoids items error
                BytesToDisplay = 64
            End If

            For i = 0 To BytesToDisplay - 1
                iData = Asc(Mid(PageData, i + 1, 1))
                iData = Asc(Mid(PageData, i + 1, 1))
                ' The word column uses this byte as the low half and the next byte as the high
                ' half, so bytes 52 then 18 give 18*256+52 = 4660.
                j = Asc(Mid(PageData, i + 2, 1))
                j = j * 256
                j = j + iData
                MonValHex = ""
                ' Bits are tested from 7 down to 0 to build an eight-character string, so the
                ' value 5 becomes 00000101.
                For t = 7 To 0 Step -1
                    If iData And 2 ^ t Then
                        MonValHex = MonValHex & "1"
                    Else
                        MonValHex = MonValHex & "0"
                    End If
                Next
                ' The shown address puts the block number above the 16-bit address, so block 1,
                ' address 256 and row 2 give 65794, shown as 10102H.
                k0rData = MonitorReadBlock * 65536
                k0rData = k0rData + MonitorReadAddress + i
                sLine = Hex(k0rData) & "H" & vbTab
                sLine = sLine & Format(iData, "000") & vbTab
                ' A word is printed only on even rows, because each word spans this byte and the
                ' next one.
                If (i Mod 2) = 0 Then
                    sLine = sLine & Format(j, "00000") & vbTab
                Else
                    sLine = sLine & "----" & vbTab
                End If
                ' Single hex digits are padded, so 10 shows as 0AH.
                If Len(Hex(iData)) = 1 Then
                    sLine = sLine & "0" & Hex(iData) & "H" & vbTab
                Else
                    sLine = sLine & Hex(iData) & "H" & vbTab
                End If
                sLine = sLine & MonValHex + "B" & vbTab
                t = Asc(Mid(PageData, i + 1, 1))
                ' Codes of 32 or below, which covers the space and control characters, are shown
                ' as a dash.
                If t > 32 Then
                    sLine = sLine & Mid(PageData, i + 1, 1)
                Else
                    sLine = sLine & "-"
                End If
                frmMDIForm.lstData.Items.Add(sLine)
            Next
        End If

        Exit Sub
WriteState:

    End Sub
    Public Sub ChangeRXDAddress()
        Dim WriteAddress As Integer
        Dim WriteByte As Byte
        Dim dataValue As Integer

        ' The text is parsed as hex, and values outside 0 to 255 beep instead of writing.
        dataValue = Val("&H" & frmMDIForm.txtData.Text)
        If (dataValue >= 0) And (dataValue < 256) Then
            WriteByte = dataValue
            WriteAddress = Val("&H" & frmMDIForm.txtWrite.Text & "&")
            MonitorWriteBlock = Val(frmMDIForm.cboBlockWR.SelectedItem)
            WriteOneByte(WriteAddress, WriteByte, MonitorWriteBlock)
        Else
            Beep()
        End If
    End Sub
    Public Sub WriteOneByte(ByRef WriteAddress As Integer, ByRef WriteData As Byte, ByVal Block As Byte)
        ' The write happens only while Connected, and the byte is placed in the shared
        ' DataBytes(0) before the block write is called.
        If Connected Then
            DataBytes(0) = WriteData
            K0R_BlockWriteData(1, WriteAddress, Block)
        End If
    End Sub
    Public Sub ReadExpansion()
        'Called on a read device command. Sends command to read channels
        'from k0r. Repsonse is read part of sub.
        On Error GoTo Comms_err

        Dim iData As Integer
        Dim packetlength As Short
        Dim i As Integer
        Dim j As Integer

        DataBytes(0) = 174
        DataBytes(1) = Int(215.6796875)
        DataBytes(2) = 63
        DataBytes(3) = 0
        DataBytes(4) = 0
        DataBytes(5) = 15

        If PageReadData() Then
            packetlength = 16

            ' Each of the 16 entries is built from a pair of bytes, with j moving on two bytes per
            ' entry, so bytes 16 and 2 give 2*256+16 = 528.
            For i = 0 To packetlength - 1
                iData = Asc(Mid(PageData, j + 1, 1))
                iData = iData + Asc(Mid(PageData, j + 2, 1)) * 256
                j = j + 2
                Expansion(i) = iData
            Next i
        End If
        Exit Sub
Comms_err:
    End Sub

    ''' <summary>
    ''' Fills EGTBuffer from its own fixed request, and on an error it exits with the buffer partly
    ''' updated.
    ''' </summary>
    Public Sub ReadEGTBuffer()
        On Error GoTo Comms_err

        Dim iData As Integer
        Dim packetlength As Short
        Dim i As Integer
        Dim j As Integer

        DataBytes(0) = 222
        DataBytes(1) = Int(215.8671875)
        DataBytes(2) = 63
        DataBytes(3) = 0
        DataBytes(4) = 0
        DataBytes(5) = 15

        'Read the 8 words from K0R
        If PageReadData() Then
            packetlength = 8

            ' The same byte-pair decoding is used here for eight words.
            For i = 0 To packetlength - 1
                iData = Asc(Mid(PageData, j + 1, 1))
                iData = iData + Asc(Mid(PageData, j + 2, 1)) * 256
                j = j + 2
                EGTBuffer(i) = iData
            Next i
        End If
        Exit Sub
Comms_err:
    End Sub
End Module
