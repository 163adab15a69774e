' Stands in for the closed-loop stepper drive at the far end of prgAccuStep's serial line (no real
' drive exists here). It keeps every parameter the program reads or writes in a table and computes
' each answer from it: "PR a,b" joins values with ", ", "XX=v" checks v against the rule, echo
' mode EM, party mode PY (name character DN first), checksum mode CK, factory tables FT, and the
' firmware download (ug 2956102, then Intel HEX records). stdin/stdout are the line (socat EXEC,
' see ../drive.sh). Usage: mono DriveStandIn.exe APP [VERSION] [-log FILE] [-state FILE]
' The log gets each command received, one per line; the state file the table as NAME=value lines.
Module Drive
    ' NAME default rule. Rules: lo..hi | a|b|c (one of) | - (read only) | Lm-n:lo..hi (m to n
    ' comma-separated numbers) | Q (quoted text) | N (name character); @t: only while FT=t is open.
    Const Table As String = "
EM 0 0..3
BD 96 48|96|19|38|11
DN 65 N
PN AS17-0001 Q@3
SN 110150042 Q@4
PY 0 0..1
QD 0 0..1
CE 1 0..2
CK 0 0..2
DG 0 0..1
ES 1 0..3
RC 25 1..100
HC 5 0..100
HT 500 0..32765
MS 256 1|2|4|5|8|10|16|25|32|50|64|100|108|125|127|128|180|200|250|256
DE 1 0..3
A 1000000 1..1000000000
D 1000000 1..1000000000
MT 0 0..32765
VI 1000 1..5000000
VM 768000 1..5000000
V 0 -
MV 0 -
VC 0 -
FE 0 0..255
FM 2 0..9
CM 0 0..2
CI 0 0..3
ID 0 0..1
DD 0 0..255
SD 0 0..255
CW 0 0..255
IT 0 -
AO 0 0..2047
SP 1 0..1
AS 1 0..2
EL 1000 100|200|250|256|400|500|512|1000|1024
CA 0,0 L1-2:0..1
CC 25 1..100
CT 200 2..65535
CB 1 0..3
LL 0 -
LD 0 -2147483648..2147483647
LG 0 0..2147483647
MU 0 0..2
MF 0 0..5000000
SS 0 0..255
TQ 25 1..100
T 0 -
TS 0 0..255
LT 200 2..65535
LR 0 -
ST 0 -
AF 1023 1..1023
AC 512 0..1022
AD 2 0..255
AA 100 1..1000
AM 0 0..3
AI 512 -
FX 0 0..3
AV 18 -
BV 1.1 -
PW 255,95,20,4 L4-4:0..255
R1 1,0,0 L3-3:0..255@1
ER 0 0..0
FT 0 0|1|2|3|4|7|51200
CF 0 0..1
SC 0 0..1
SL 0 -5000000..5000000"

    ReadOnly P As New Dictionary(Of String, String), Rule As New Dictionary(Of String, String)
    ReadOnly Names As New List(Of String)
    Dim App As String = "ASC", Ver As String = "1.0.05", LogPath As String, StatePath As String
    Dim Out As IO.Stream, FTopen As Boolean, FTsel As String = "0"
    Dim Loader As Boolean, NewApp As String, NewVer As String, Loaded As Integer, Rejected As Integer

    Sub Main(args() As String)
        Dim i = 0, pos = 0
        While i < args.Length
            If args(i) = "-log" Then
                i += 1 : LogPath = args(i)
            ElseIf args(i) = "-state" Then
                i += 1 : StatePath = args(i)
            ElseIf pos = 0 Then
                App = args(i).ToUpper() : pos = 1
            Else
                Ver = args(i)
            End If
            i += 1
        End While
        Dim rows = Table.Split(vbLf).Select(Function(l) l.Trim().Split(" "c)).Where(Function(f) f.Length = 3).ToList()
        For k = 1 To 14 ' configuration inputs and outputs, one digit each (I4 is a number)
            rows.Add({"I" & k, "0", If(k = 4, "0..9999", "0..9")})
            rows.Add({"O" & k, "0", "0..9"})
        Next
        For Each f In rows
            P(f(0)) = f(1) : Rule(f(0)) = f(2) : Names.Add(f(0))
        Next
        FixCA()
        Out = Console.OpenStandardOutput()
        Dim inp = Console.OpenStandardInput(), buf(4095) As Byte, line As New Text.StringBuilder
        SaveState()
        Do
            Dim n = inp.Read(buf, 0, buf.Length)
            If n <= 0 Then Exit Do
            For k = 0 To n - 1
                If buf(k) = 3 Then ' Ctrl-C ends a download
                    line.Clear() : Log("^C")
                    If Loader Then EndDownload()
                ElseIf buf(k) = 13 OrElse buf(k) = 10 Then
                    If line.Length > 0 Then Handle(line.ToString())
                    line.Clear()
                Else
                    line.Append(ChrW(buf(k)))
                End If
            Next
        Loop
    End Sub

    ' One line as received, without its terminator: [DN] body [checksum byte]
    Sub Handle(raw As String)
        If Loader Then LoaderLine(raw) : SaveState() : Return
        Dim ck = P("CK") <> "0", body = raw
        If ck Then
            Dim c = AscW(raw(raw.Length - 1))
            body = raw.Substring(0, raw.Length - 1)
            If c < 128 OrElse (Sum(body) + c) Mod 128 <> 0 Then
                Log("#NAK " & body) : Send(If(Echo(), raw, "") & ChrW(21) & vbCrLf & ">") : Return
            End If
        End If
        If P("PY") = "1" Then ' party mode: only lines addressed to this drive's name (or *)
            If body = "" OrElse (AscW(body(0)) <> CInt(P("DN")) AndAlso body(0) <> "*"c) Then Log("#IGNORED " & body) : Return
            body = body.Substring(1)
        End If
        Log(body)
        Dim echoed = If(Echo(), raw, "") ' echo follows the mode in force when the line came in
        Dim ans = Exec(body.Trim())
        Dim s = echoed & If(ck, ChrW(6), "") & vbCrLf
        If ans IsNot Nothing Then s &= ans & If(ck, ChrW(Check(ans)), "") & vbCrLf
        Send(s & ">")
        SaveState()
    End Sub

    Function Echo() As Boolean
        Return P("EM") = "0" OrElse P("EM") = "3"
    End Function

    ' Returns the value to print, Nothing when there is none, or "?" for a command refused
    Function Exec(c As String) As String
        Dim u = c.ToUpper()
        If u.StartsWith("PR ") Then
            Dim vals As New List(Of String)
            For Each n In u.Substring(3).Split(","c)
                n = n.Trim()
                Dim v = If(n = "VR", If(App = "", Nothing, App & " " & Ver), If(P.ContainsKey(n), P(n), Nothing))
                If n = "ST" Then v = (CInt(v) Or If(P("AS") <> "0", 16, 0)).ToString() ' AS active
                If v Is Nothing Then Return Bad(1)
                vals.Add(v)
            Next
            Return String.Join(", ", vals)
        End If
        Dim eq = c.IndexOf("="c)
        If eq > 0 Then Return SetV(u.Substring(0, eq).Trim(), c.Substring(eq + 1).Trim())
        Dim sp = (c & " ").IndexOf(" "c), arg = c.Substring(sp).Trim()
        Select Case u.Substring(0, sp)
            Case "S" ' save: the table is kept anyway
                If arg = "" Then Return Nothing
            Case "SL"
                Return SetV("SL", arg)
            Case "UG" ' clear the application and wait for a download, in plain framing
                If arg = "2956102" Then
                    App = "" : Ver = "" : NewApp = "" : Loaded = 0 : Rejected = 0 : Loader = True
                    P("PY") = "0" : P("CK") = "0"
                    Return Nothing
                End If
        End Select
        Return Bad(1)
    End Function

    Function SetV(n As String, v As String) As String
        If Not Rule.ContainsKey(n) Then Return Bad(1)
        Dim r = Rule(n), val As String = Nothing, at = r.IndexOf("@"c)
        If at >= 0 Then
            If Not FTopen OrElse FTsel <> r.Substring(at + 1) Then Return Bad(3)
            r = r.Substring(0, at)
        End If
        If r = "-" Then Return Bad(3) ' read only; a rule such as -5..5 is a range
        Select Case r(0)
            Case "Q"c
                If v.Length >= 2 AndAlso v.StartsWith("""") AndAlso v.EndsWith("""") Then val = v.Substring(1, v.Length - 2)
            Case "N"c ' the character itself, or its code
                Dim code As Integer
                If v.Length = 1 Then code = AscW(v) Else Integer.TryParse(v, code)
                If code < 128 AndAlso Char.IsLetterOrDigit(ChrW(code)) Then val = code.ToString()
            Case "L"c
                Dim items = v.Split(","c).Select(Function(x) x.Trim()).ToArray()
                Dim cnt = r.Substring(1, r.IndexOf(":"c) - 1).Split("-"c), lim = r.Substring(r.IndexOf(":"c) + 1)
                If items.Length >= CInt(cnt(0)) AndAlso items.Length <= CInt(cnt(1)) AndAlso items.All(Function(x) InRule(x, lim)) Then
                    val = String.Join(",", items.Select(Function(x) CLng(x).ToString()))
                End If
            Case Else
                If InRule(v, r) Then val = CLng(v).ToString()
        End Select
        If val Is Nothing Then Return Bad(2)
        If n = "FT" Then ' 51200 opens the factory tables, 0 closes them, n selects one
            If val = "51200" OrElse val = "0" Then
                FTopen = val <> "0" : FTsel = "0"
            ElseIf FTopen Then
                FTsel = val
            Else
                Return Bad(3)
            End If
        End If
        If n = "CF" AndAlso val = "1" Then P("LR") = "0" ' clears a locked rotor
        If n = "SC" AndAlso val = "0" Then P("ST") = (CInt(P("ST")) Or 128).ToString() ' calibration finished
        P(n) = val
        Return Nothing
    End Function

    Function InRule(v As String, r As String) As Boolean
        Dim x As Long
        If Not Long.TryParse(v, x) Then Return False
        If r.Contains("..") Then
            Dim b = r.Split({".."}, StringSplitOptions.None)
            Return x >= CLng(b(0)) AndAlso x <= CLng(b(1))
        End If
        Return r.Split("|"c).Contains(x.ToString())
    End Function

    ' A refused command: ER keeps why (1 unknown, 2 bad value, 3 read only or locked)
    Function Bad(code As Integer) As String
        P("ER") = code.ToString()
        Return "?"
    End Function

    ' Download: each ":record" is echoed without its ':' and answered Xoff Ack Xon, or Xoff Nak Xon
    Sub LoaderLine(raw As String)
        Log(raw)
        Dim rec = raw.Trim(), ok = False
        If rec.StartsWith(":") Then
            rec = rec.Substring(1)
            ok = rec = "IMSInc" OrElse rec = ":e" OrElse HexRecord(rec)
        End If
        If Not ok Then Rejected += 1
        Send(rec & vbCrLf & ChrW(&H13) & ChrW(If(ok, 6, &H15)) & ChrW(&H11))
    End Sub

    Function HexRecord(h As String) As Boolean
        Dim b As New List(Of Integer), x As Integer
        If h.Length < 10 OrElse h.Length Mod 2 = 1 Then Return False
        For i = 0 To h.Length - 2 Step 2
            If Not Integer.TryParse(h.Substring(i, 2), Globalization.NumberStyles.AllowHexSpecifier, Nothing, x) Then Return False
            b.Add(x)
        Next
        If b(0) + 5 <> b.Count OrElse b.Sum() Mod 256 <> 0 Then Return False
        Loaded += 1
        ' version record: major and minor BCD, then the application's three letters (10 05 "ASM")
        If b(3) = 0 AndAlso b(1) * 256 + b(2) = &H36F8 AndAlso b(0) >= 5 Then
            Dim m = b(4).ToString("X2")
            NewVer = m(0) & "." & m(1) & "." & b(5).ToString("X2")
            NewApp = ChrW(b(6)) & ChrW(b(7)) & ChrW(b(8))
        End If
        Return True
    End Function

    Sub EndDownload()
        Loader = False
        If NewApp <> "" Then App = NewApp : Ver = NewVer : FixCA()
        Send(vbCrLf & Loaded & " records loaded, " & Rejected & " rejected, application " &
             If(App = "", "none", App & " " & Ver) & vbCrLf & ">")
        SaveState()
    End Sub

    ' CA takes two values, except on versions 1.0.00 and 1.0.01 of ASC, ASM, ASO and AST
    Sub FixCA()
        Dim one = Ver.StartsWith("1") AndAlso Val(Right(Ver, 2)) <= 1 AndAlso App <> "ASV"
        Dim a = P("CA").Split(","c)
        P("CA") = If(one, a(0), a(0) & "," & If(a.Length > 1, a(1), "0"))
    End Sub

    Function Sum(s As String) As Integer
        Return s.Sum(Function(ch) AscW(ch))
    End Function

    ' Two's complement of the character sum, 7 bits, with bit 7 set
    Function Check(s As String) As Integer
        Return ((128 - Sum(s) Mod 128) Mod 128) Or 128
    End Function

    Sub Send(s As String)
        Dim b = s.Select(Function(ch) CByte(AscW(ch) And 255)).ToArray()
        Out.Write(b, 0, b.Length) : Out.Flush()
    End Sub

    Sub Log(s As String)
        If LogPath IsNot Nothing Then IO.File.AppendAllText(LogPath, s & vbLf)
    End Sub

    Sub SaveState()
        If StatePath Is Nothing Then Return
        Dim t = "VR=" & If(App = "", "", App & " " & Ver) & vbLf & String.Concat(Names.Select(Function(n) n & "=" & P(n) & vbLf))
        IO.File.WriteAllText(StatePath & ".tmp", t)
        If IO.File.Exists(StatePath) Then IO.File.Replace(StatePath & ".tmp", StatePath, Nothing) Else IO.File.Move(StatePath & ".tmp", StatePath)
    End Sub
End Module
