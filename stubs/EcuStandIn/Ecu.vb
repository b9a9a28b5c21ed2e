' The ECU stand-in's core (the ECU is a device that is not here): the ECU's memory and its answers to
' every request the program makes, as the serial protocol sets them out. Each reply is computed from
' the memory below. Serve answers one host on any Stream, so a transport is a few lines in Program.vb.
'
' Memory (control value CTL of a request → space):
'   15  RAM window, 64 KB (addresses 0xF0000-0xFFFFF, low 16 bits). Live page p (0-3) is the 64 bytes
'       at 0xF600 + 64*p. Page 2 is sent with these overlays from the RAM the program writes:
'       byte 1 ← RAM(word at 0xF794), bytes 2-5 ← 0xF790-0xF793, byte 16 ← 0xF7A0 (corrections),
'       33/34 ← 0xF5F0 serial, 37/38 ← 0xF5F2, 39/40 ← 0xF5F4 clocks, 41/42 ← checksum of the code
'       flash application, 45/46 ← logger MB (logger word 2), 49/50 ← 0xF5F6 STBC, 51/52 ← 0xF5FA type.
'       0xF794-0xF79D are the read request registers, 0xF796 selects the live page (128, 64, 32, 16).
'    0  code flash, 64 KB. Writes are staged; "+" programs the staged row, "&" erases the 2 KB block
'       named by the word at 0xF7B4. Both need "^" first, which needs AA 55 FF A0 at 0xF7A2.
'       Blocks 0-3 (0x0000-0x1FFF, boot) are never erased or written.
'    4  logger memory, 256 segments of 16 KB; reads at segment*16384 + offset, writes (header) at offset.
'    5  map store, 16 KB.        7  output test space, 256 bytes.
'   Other control values have no memory: "%" (not writable).
Public Class Ecu
    Public Const CODE As Integer = 0, LOGGER As Integer = 4, MAPSTORE As Integer = 5, OUTPUTS As Integer = 7, RAM As Integer = 15
    Public Const PAGES As Integer = &HF600
    Public ReadOnly Space(15)() As Byte
    Private Loading As Boolean
    Private RowAddress As Integer
    Private Row As Byte()

    Public Sub New()
        Space(CODE) = Enumerable.Repeat(CByte(255), 65536).ToArray()
        Space(LOGGER) = New Byte(256 * 16384 - 1) {}
        Space(MAPSTORE) = New Byte(16383) {}
        Space(OUTPUTS) = New Byte(255) {}
        Space(RAM) = New Byte(65535) {}
    End Sub

    ''' <summary>The start image: the map into the map store (and at 0x8000 of code flash for the
    ''' flash-map types), ECU.Cal into the logger header, the ECU type and serial into page 2.</summary>
    Public Sub Seed(mapFile As String, calFile As String, ecuType As Integer, serial As Integer)
        Dim map = IO.File.ReadAllBytes(mapFile).Take(16384).ToArray()
        map.CopyTo(Space(MAPSTORE), 0)
        If {10, 11, 12, 13, 19, 20}.Contains(ecuType) Then map.CopyTo(Space(CODE), &H8000)
        IO.File.ReadAllBytes(calFile).Take(16384).ToArray().CopyTo(Space(LOGGER), 0)
        SetWord(RAM, &HF5F0, serial)
        SetWord(RAM, &HF5FA, ecuType)
        SetWord(RAM, PAGES + 128 + 46, 90)                     ' firmware version
        SetWord(RAM, PAGES + 64, 1200)                         ' RPM
        For Each a In {&HF790, &HF791, &HF792, &HF793, &HF7A0}
            Space(RAM)(a) = 128                                ' neutral corrections
        Next
    End Sub

    Public Function Word(ctl As Integer, address As Integer) As Integer
        Return Space(ctl)(address) + 256 * Space(ctl)(address + 1)
    End Function

    Public Sub SetWord(ctl As Integer, address As Integer, value As Integer)
        Space(ctl)(address) = value And 255
        Space(ctl)(address + 1) = (value >> 8) And 255
    End Sub

    ''' <summary>Answers requests read from link until it ends; readCommand is "$" on serial lines.</summary>
    Public Sub Serve(link As IO.Stream, replies As IO.Stream, readCommand As Char)
        Do
            Dim c = link.ReadByte()
            If c < 0 Then Exit Sub
            Dim reply = Answer(ChrW(c), readCommand, link)
            replies.Write(reply, 0, reply.Length)
            replies.Flush()
        Loop
    End Sub

    Public Function Answer(c As Char, readCommand As Char, link As IO.Stream) As Byte()
        Select Case c
            Case ":"c
                Return WriteFrame(link)
            Case "?"c, "~"c, "@"c
                Return Reply("!")
            Case "^"c
                Loading = Space(RAM).Skip(&HF7A2).Take(4).SequenceEqual(New Byte() {&HAA, &H55, &HFF, &HA0})
                Return Reply(If(Loading, "!", "*"))
            Case "-"c
                Loading = False
                Row = Nothing
                Array.Clear(Space(RAM), &HF7A2, 4)
                Return Reply("!")
            Case "&"c
                Dim block = Word(RAM, &HF7B4)
                If Not Loading OrElse block < 4 OrElse block > 31 Then Return Reply("*")
                Array.Copy(Enumerable.Repeat(CByte(255), 2048).ToArray(), 0, Space(CODE), block * 2048, 2048)
                Return Reply("!!")
            Case "+"c
                If Not Loading OrElse Row Is Nothing OrElse RowAddress < &H2000 OrElse RowAddress + Row.Length > 65536 Then Return Reply("*")
                Row.CopyTo(Space(CODE), RowAddress)
                Row = Nothing
                Return Reply("!!")
            Case "#"c
                Dim p = Array.IndexOf(New Integer() {128, 64, 32, 16}, CInt(Space(RAM)(&HF796)))
                If p < 0 Then Return Reply("*")
                Return Frame(Page(p))
            Case readCommand
                Dim n = Word(RAM, &HF79A) + 1
                Dim ctl = Space(RAM)(&HF79D)
                Dim start = Word(RAM, &HF798) + If(ctl = LOGGER, Space(RAM)(&HF79C) * 16384, 0)
                If ctl > 15 OrElse Space(ctl) Is Nothing OrElse start + n > Space(ctl).Length Then Return Reply("%")
                Return Frame(Space(ctl).Skip(start).Take(n).ToArray())
        End Select
        Return Reply("*")
    End Function

    ''' <summary>":" CNT ADDR_LO ADDR_HI CTL_LO CTL_HI DATA[CNT-5] CSUM, CSUM = (CNT + all before it) mod 256.</summary>
    Private Function WriteFrame(link As IO.Stream) As Byte()
        Dim count = link.ReadByte()
        Dim body(count - 1) As Byte
        For i = 0 To count - 1
            Dim b = link.ReadByte()
            If b < 0 Then Return New Byte() {}
            body(i) = b
        Next
        If count < 6 OrElse (count + body.Take(count - 1).Sum(Function(b) CInt(b))) Mod 256 <> body(count - 1) Then Return Reply("*")
        Dim address = body(0) + 256 * body(1)
        Dim ctl = body(2) + 256 * body(3)
        Dim data = body.Skip(4).Take(count - 5).ToArray()
        If ctl = CODE Then
            RowAddress = address
            Row = data
        ElseIf ctl > 15 OrElse Space(ctl) Is Nothing OrElse address + data.Length > If(ctl = LOGGER, 16384, Space(ctl).Length) Then
            Return Reply("%")
        Else
            data.CopyTo(Space(ctl), address)
        End If
        Return Reply("!")
    End Function

    ''' <summary>Live page p from its RAM window; page 2 carries the status words (see the top).</summary>
    Public Function Page(p As Integer) As Byte()
        Dim d = Space(RAM).Skip(PAGES + 64 * p).Take(64).ToArray()
        If p = 2 Then
            Dim r = Space(RAM)
            d(0) = r(Word(RAM, &HF794))
            d(1) = r(&HF790) : d(2) = r(&HF791) : d(3) = r(&HF792) : d(4) = r(&HF793) : d(15) = r(&HF7A0)
            For Each m In {({32, &HF5F0}), ({36, &HF5F2}), ({38, &HF5F4}), ({48, &HF5F6}), ({50, &HF5FA})}
                d(m(0)) = r(m(1)) : d(m(0) + 1) = r(m(1) + 1)
            Next
            Dim sum = 0
            For a = &H2000 To &HFFFD Step 2
                sum = (sum + Word(CODE, a)) And &HFFFF
            Next
            d(40) = sum And 255 : d(41) = sum >> 8
            d(44) = Space(LOGGER)(2) : d(45) = Space(LOGGER)(3)
        End If
        Return d
    End Function

    ''' <summary>"!" then start byte, length (n mod 256), n data bytes, (length + Σdata) mod 256.</summary>
    Private Shared Function Frame(data As Byte()) As Byte()
        Dim length = data.Length Mod 256
        Dim sum = (length + data.Sum(Function(b) CInt(b))) Mod 256
        Return {AscW("!"c), AscW(":"c), length}.Select(Function(b) CByte(b)).Concat(data).Concat({CByte(sum)}).ToArray()
    End Function

    Private Shared Function Reply(s As String) As Byte()
        Return s.Select(Function(ch) CByte(AscW(ch))).ToArray()
    End Function
End Class
