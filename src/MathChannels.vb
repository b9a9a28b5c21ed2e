' Math channels: text formulas over other channels, compiled at start and evaluated on each poll.
'
' MathDirectory\CHANNELS.TXT holds one math channel a line, after a bracketed header line:
'   Label = Formula, Units, LowerLimit, UpperLimit
' Units and the limits may be left out. MathDirectory\CONSTANTS.TXT holds "Name = Value" lines.
' A formula names channels and constants by their labels, with "_" for each space (FUEL_PRESSURE),
' and joins them and numbers with ( ) and the operators that FnDescription lists.
Public Module modMath
    Public Structure MathFnRecord
        Dim Enabled As Boolean ' True while the formula is valid
        Dim Count As Short ' tokens in Fn
        Dim Dimensions As Short ' tokens in Postfix
        Dim NumCount As Short ' numbers in Numerics
        Dim Fn() As Short ' formula tokens in the order written
        Dim Postfix() As Short ' the same tokens in evaluation order
        Dim Numerics() As Single
        Public Sub Initialize()
            ReDim Fn(MAXMATHTOKENS)
            ReDim Postfix(MAXMATHTOKENS)
            ReDim Numerics(MAXMATHTOKENS)
        End Sub
    End Structure

    ' Token codes: 0 to 1280 is Channel(code), MATHCONSTANTID + k is constant k and
    ' MATHNUMERICID + n is Numerics(n). A negative code is operator MathOps(-1 - code).
    Private Const MAXMATHTOKENS As Short = 63
    Private Const MATHCONSTANTID As Short = 2048
    Private Const MATHNUMERICID As Short = 4096
    Private ReadOnly MathOps() As String = {"^", "*", "/", "+", "-", ">=", ">", "<=", "<", "&", "|", "#", "%", "=", "!=", "(", ")"}

    Public MathChannels As Short = 0
    Public MathFn() As MathFnRecord
    Public MathCV(256) As Single
    Private MathString(MAXMATHCHANNELS) As String
    Private MathConstName() As String
    Private MathConstValue() As Single
    Private NumMathConstants As Short

    Private Sub MathMessage(ByVal txt As String)
        With frmMDIForm.lstMessages.Items
            .Add(txt)
            frmMDIForm.lstMessages.TopIndex = .Count - 1
        End With
    End Sub

    ' Reads MathDirectory\FileName and returns its "Name = Text" lines split at the first "=". Lines
    ' without a name, the header and lines that start with ' are skipped.
    Private Function ReadMathFile(ByVal FileName As String, ByRef Names() As String, ByRef Texts() As String) As Short
        Dim FN As Short
        Dim sLine As String
        Dim MyPos As Short
        Dim n As Short
        ReDim Names(MAXMATHCHANNELS)
        ReDim Texts(MAXMATHCHANNELS)
        n = 0
        FileName = RTrim(MathDirectory) & "\" & FileName
        If FileExists(FileName) Then
            FN = FreeFile()
            FileOpen(FN, FileName, OpenMode.Input)
            While Not EOF(FN) And n < MAXMATHCHANNELS
                sLine = Trim(LineInput(FN))
                MyPos = InStr(sLine, "=")
                If MyPos > 1 And Left(sLine, 1) <> "[" And Left(sLine, 1) <> "'" Then
                    Names(n) = Trim(Left(sLine, MyPos - 1))
                    Texts(n) = Trim(Mid(sLine, MyPos + 1))
                    n = n + 1
                End If
            End While
            FileClose(FN)
        End If
        ReadMathFile = n
    End Function

    Public Sub LoadMathChannels()
        On Error GoTo PROC_ERR
        Dim Names() As String
        Dim Texts() As String
        Dim Fields() As String
        Dim i As Short
        MathChannels = ReadMathFile("CHANNELS.TXT", Names, Texts)
        For i = 0 To MathChannels - 1
            ' Formula, Units, LowerLimit, UpperLimit
            Fields = Split(Texts(i) & ",,,", ",")
            MathString(i) = Trim(Fields(0))
            With Channel(1024 + i)
                .Label = Left(Names(i), 32)
                .Units = Left(Trim(Fields(1)), 16)
                .LowerLimit = Val(Fields(2))
                .UpperLimit = Val(Fields(3))
                .Enabled = False
            End With
        Next i
        If MathChannels > 0 Then MathMessage(">Loading math channels: " & MathChannels)
        Exit Sub
PROC_ERR:
        MathChannels = 0
        MathMessage(">Math channels not loaded: " & Err.Description)
    End Sub

    Public Sub LoadMathConstants()
        On Error GoTo PROC_ERR
        Dim Texts() As String
        Dim k As Short
        NumMathConstants = ReadMathFile("CONSTANTS.TXT", MathConstName, Texts)
        ReDim MathConstValue(MAXMATHCHANNELS)
        For k = 0 To NumMathConstants - 1
            MathConstName(k) = InsertUnderScore(UCase(MathConstName(k)))
            MathConstValue(k) = Val(Texts(k))
        Next k
        Exit Sub
PROC_ERR:
        NumMathConstants = 0
    End Sub

    ' Splits each formula into tokens. At each place the longest constant or channel label that
    ' stands there as a whole word wins; a math channel may use the math channels before it.
    Public Sub ProcessMathStrings()
        Dim Names(1280 + NumMathConstants) As String
        Dim Codes(1280 + NumMathConstants) As Short
        Dim NumNames As Short
        Dim i, k, best As Short
        Dim p, q As Short
        Dim txt, c As String

        NumNames = 0
        For k = 0 To NumMathConstants - 1
            Names(NumNames) = MathConstName(k)
            Codes(NumNames) = MATHCONSTANTID + k
            NumNames = NumNames + 1
        Next k
        For k = 0 To 1023 + MathChannels
            If (Channel(k).Enabled Or k >= 1024) And Trim(Channel(k).Label) <> "" Then
                Names(NumNames) = InsertUnderScore(UCase(Trim(Channel(k).Label)))
                Codes(NumNames) = k
                NumNames = NumNames + 1
            End If
        Next k

        For i = 0 To MathChannels - 1
            With MathFn(i)
                .Count = 0
                .NumCount = 0
                .Enabled = True
                txt = UCase(MathString(i))
                p = 1
                Do While p <= Len(txt) And .Enabled
                    c = Mid(txt, p, 1)
                    best = -1
                    For k = 0 To NumNames - 1
                        If Codes(k) < 1024 + i Or Codes(k) >= MATHCONSTANTID Then
                            If Mid(txt, p, Len(Names(k))) = Names(k) Then
                                If ValidNextChr(txt, p, Names(k)) Then
                                    If best < 0 Then
                                        best = k
                                    ElseIf Len(Names(k)) > Len(Names(best)) Then
                                        best = k
                                    End If
                                End If
                            End If
                        End If
                    Next k
                    If .Count > MAXMATHTOKENS Then
                        MathMessage(">Math channel " & Trim(Channel(1024 + i).Label) & " disabled: formula too long")
                        .Enabled = False
                    ElseIf c = " " Then
                        p = p + 1
                    ElseIf best >= 0 Then
                        .Fn(.Count) = Codes(best)
                        .Count = .Count + 1
                        p = p + Len(Names(best))
                    ElseIf (c >= "0" And c <= "9") Or c = "." Then
                        q = p
                        Do While p <= Len(txt) AndAlso ((Mid(txt, p, 1) >= "0" And Mid(txt, p, 1) <= "9") Or Mid(txt, p, 1) = ".")
                            p = p + 1
                        Loop
                        .Numerics(.NumCount) = Val(Mid(txt, q, p - q))
                        .Fn(.Count) = MATHNUMERICID + .NumCount
                        .NumCount = .NumCount + 1
                        .Count = .Count + 1
                    ElseIf FnDescription(Mid(txt, p, 2)) <> "" Then
                        .Fn(.Count) = -1 - Array.IndexOf(MathOps, Mid(txt, p, 2))
                        .Count = .Count + 1
                        p = p + 2
                    ElseIf FnDescription(c) <> "" Or c = "(" Or c = ")" Then
                        .Fn(.Count) = -1 - Array.IndexOf(MathOps, c)
                        .Count = .Count + 1
                        p = p + 1
                    Else
                        ' The unknown name runs to the next character that ends a word.
                        q = p
                        Do
                            p = p + 1
                        Loop While p <= Len(txt) AndAlso (Mid(txt, p, 1) = "_" Or Char.IsLetterOrDigit(Mid(txt, p, 1)))
                        MathMessage(">Math channel " & Trim(Channel(1024 + i).Label) & " disabled: unknown name " & Mid(MathString(i), q, p - q))
                        .Enabled = False
                    End If
                Loop
            End With
        Next i
    End Sub

    ' Precedence ranks ^ * / + - from 0 to 4. Here * and / share one level and + and - another, so
    ' that 8 / 4 * 2 and 10 - 4 + 2 are worked from left to right; the other operators come after.
    Private Function OpLevel(ByVal Op As String) As Short
        Select Case Op
            Case "%"
                OpLevel = 1
            Case ">=", ">", "<=", "<", "=", "!="
                OpLevel = 3
            Case "&"
                OpLevel = 4
            Case "#"
                OpLevel = 5
            Case "|"
                OpLevel = 6
            Case Else
                OpLevel = (Precedence(Op) + 1) \ 2
        End Select
    End Function

    ' Moves an operator to the postfix list. Depth counts the values that evaluation will hold.
    Private Sub PostOperator(ByVal i As Short, ByVal Code As Short, ByRef Depth As Short)
        With MathFn(i)
            .Postfix(.Dimensions) = Code
            .Dimensions = .Dimensions + 1
            If Depth < 2 Then .Enabled = False
            Depth = Depth - 1
        End With
    End Sub

    ' Puts each formula in evaluation (postfix) order. A formula whose parentheses do not pair,
    ' whose operators lack a value, or that needs more than MAXSTACKSIZE + 1 values stays disabled.
    Public Sub ConvertMathStrings()
        Dim OpStack(MAXMATHTOKENS) As Short
        Dim i, t, top, Depth As Short
        Dim Op As String
        Dim WasEnabled As Boolean

        For i = 0 To MathChannels - 1
            With MathFn(i)
                WasEnabled = .Enabled
                .Dimensions = 0
                top = -1
                Depth = 0
                For t = 0 To .Count - 1
                    If Not .Enabled Then Exit For
                    If .Fn(t) >= 0 Then
                        .Postfix(.Dimensions) = .Fn(t)
                        .Dimensions = .Dimensions + 1
                        Depth = Depth + 1
                        If Depth > MAXSTACKSIZE + 1 Then .Enabled = False
                    Else
                        Op = MathOps(-1 - .Fn(t))
                        If Op = ")" Then
                            Do While top >= 0
                                If MathOps(-1 - OpStack(top)) = "(" Then Exit Do
                                PostOperator(i, OpStack(top), Depth)
                                top = top - 1
                            Loop
                            If top < 0 Then .Enabled = False Else top = top - 1
                        Else
                            If Op <> "(" Then
                                Do While top >= 0
                                    If MathOps(-1 - OpStack(top)) = "(" Then Exit Do
                                    If OpLevel(MathOps(-1 - OpStack(top))) > OpLevel(Op) Then Exit Do
                                    PostOperator(i, OpStack(top), Depth)
                                    top = top - 1
                                Loop
                            End If
                            top = top + 1
                            OpStack(top) = .Fn(t)
                        End If
                    End If
                Next t
                Do While top >= 0 And .Enabled
                    If MathOps(-1 - OpStack(top)) = "(" Then .Enabled = False Else PostOperator(i, OpStack(top), Depth)
                    top = top - 1
                Loop
                If .Enabled And Depth <> 1 Then .Enabled = False
                If WasEnabled And Not .Enabled Then
                    MathMessage(">Math channel " & Trim(Channel(1024 + i).Label) & " disabled: unbalanced formula " & MathString(i))
                End If
            End With
        Next i
    End Sub

    Public Sub EnableMathChannels()
        Dim i As Short
        For i = 0 To MathChannels - 1
            Channel(1024 + i).Enabled = MathFn(i).Enabled
        Next i
    End Sub

    ' Evaluates math channel b into MathCV(b) and returns b, or -1 when the channel is not valid or
    ' the formula divides by zero.
    Public Function CalibrateMathValue(ByVal b As Short) As Short
        On Error GoTo PROC_ERR
        Dim Stack(MAXSTACKSIZE) As Single
        Dim t, top, Code As Short
        Dim x, y As Single

        CalibrateMathValue = -1
        If b < 0 Or b >= MathChannels Then Exit Function
        If Not MathFn(b).Enabled Then Exit Function
        top = -1
        With MathFn(b)
            For t = 0 To .Dimensions - 1
                Code = .Postfix(t)
                If Code >= MATHNUMERICID Then
                    x = .Numerics(Code - MATHNUMERICID)
                ElseIf Code >= MATHCONSTANTID Then
                    x = MathConstValue(Code - MATHCONSTANTID)
                ElseIf Code >= 0 Then
                    x = Channel(Code).CalData
                Else
                    y = Stack(top)
                    x = Stack(top - 1)
                    top = top - 2
                    Select Case MathOps(-1 - Code)
                        Case "+" : x = x + y
                        Case "-" : x = x - y
                        Case "*" : x = x * y
                        Case "/"
                            If y = 0 Then Exit Function
                            x = x / y
                        Case "%"
                            If y = 0 Then Exit Function
                            x = x Mod y
                        Case "^" : x = x ^ y
                        Case ">=" : x = If(x >= y, 1, 0)
                        Case ">" : x = If(x > y, 1, 0)
                        Case "<=" : x = If(x <= y, 1, 0)
                        Case "<" : x = If(x < y, 1, 0)
                        Case "=" : x = If(x = y, 1, 0)
                        Case "!=" : x = If(x <> y, 1, 0)
                        Case "&" : x = If(x <> 0 And y <> 0, 1, 0)
                        Case "|" : x = If(x <> 0 Or y <> 0, 1, 0)
                        Case "#" : x = If((x <> 0) Xor (y <> 0), 1, 0)
                    End Select
                End If
                top = top + 1
                Stack(top) = x
            Next t
        End With
        MathCV(b) = Stack(0)
        CalibrateMathValue = b
        Exit Function
PROC_ERR:
        CalibrateMathValue = -1
    End Function
End Module
