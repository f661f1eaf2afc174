' Stand-in for the boards on the serial line (the IASI motor controller that Form1 drives, and the
' board that i2c_form talks to); this machine has neither. It reads CR-ended commands on standard
' input and answers on standard output; stubs/board.sh serves it on a pseudo-terminal. Each line it
' receives is written to standard error. The levels of lines set as inputs and the A/D reading come
' from the file named on the command line, read again at each query, in lines such as "da=1",
' "db=0" and "v=512".
Module Board
    Const Version As String = "1.0"
    Private inputsFile As String
    Private output As IO.Stream
    Private address As String, ack, errors, inverted, unlocked As Boolean
    Private eeprom(255) As Byte
    Private macro As String = "", delay As Integer, macroAtStart As Boolean
    Private speed As Integer = 100, ramp As Integer, halfStep, reverse As Boolean
    Private steps As Integer, started As DateTime, continuous As Boolean
    Private motorA, motorB, enableA, pwmA, pwmB As Integer, pwmOnA, pwmOnB As Boolean
    ' Per line, a and b: set as output, and the level driven while it is one.
    Private lineOut As New Dictionary(Of Char, Boolean), lineHigh As New Dictionary(Of Char, Boolean)

    Sub Main(ByVal args() As String)
        If args.Length > 0 Then inputsFile = args(0)
        Factory()
        output = Console.OpenStandardOutput()
        Dim input = Console.OpenStandardInput(), line As New Text.StringBuilder
        Do
            Dim b = input.ReadByte()
            If b < 0 Then Exit Do
            If b = 13 Then
                Console.Error.WriteLine(Text.RegularExpressions.Regex.Replace(line.ToString(), "[\x00-\x1f]", Function(m) "^" & ChrW(AscW(m.Value) + 64)))
                Answer(line.ToString())
                line.Clear()
            ElseIf b <> 10 Then
                line.Append(ChrW(b))
            End If
        Loop
    End Sub

    Sub Reply(ByVal value As String)
        Dim bytes = Text.Encoding.ASCII.GetBytes(value & If(ack, ">", ""))
        output.Write(bytes, 0, bytes.Length)
        output.Flush()
    End Sub

    Sub Factory()
        address = "a" : macro = "" : delay = 0 : macroAtStart = False
        Reset()
    End Sub

    Sub Reset()
        ack = True : errors = True : inverted = True : unlocked = False
        steps = 0 : continuous = False
        motorA = 0 : motorB = 0 : enableA = 0 : pwmOnA = False : pwmOnB = False
        lineOut("a"c) = False : lineOut("b"c) = False : lineHigh("a"c) = False : lineHigh("b"c) = False
    End Sub

    Function Remaining() As Integer
        If steps = 0 Then Return 0
        Return Math.Max(0, steps - CInt(Math.Floor((DateTime.Now - started).TotalSeconds * speed)))
    End Function

    ' The user's value for a name in the inputs file, or "0" when it has none.
    Function UserInput(ByVal name As String) As String
        If inputsFile IsNot Nothing AndAlso IO.File.Exists(inputsFile) Then
            For Each entry In IO.File.ReadAllLines(inputsFile)
                Dim parts = entry.Split("="c)
                If parts.Length = 2 AndAlso parts(0).Trim() = name Then Return parts(1).Trim()
            Next
        End If
        Return "0"
    End Function

    Function Number(ByVal text As String, Optional ByVal style As Globalization.NumberStyles = Globalization.NumberStyles.Integer) As Integer
        Return Integer.Parse(text.Trim(), style)
    End Function

    Sub Answer(ByVal line As String)
        If line.Contains(ChrW(1)) Then Reply("Device " & address) : Return
        If line.Contains(ChrW(4)) Then inverted = False : Return
        ' ESC, empty lines and commands for other addresses.
        If Not line.StartsWith(address) Or line.Length < 2 Then Return
        Dim c = line.Substring(1), value = ""
        Dim wasUnlocked = unlocked : unlocked = False
        Try
            Select Case True
                Case c.Length = 2 AndAlso c(0) = "A"c : address = c(1)
                Case c = "L", c = "T"
                Case c = "M" : macroAtStart = True
                Case c = "C" : ack = False
                Case c = "E" : errors = False
                Case c = "N" : inverted = False
                Case c = "U" : unlocked = True
                Case c = "FYeS" AndAlso wasUnlocked : Factory()
                Case c = "R" : Reset()
                Case c = "V" : value = Version
                Case c Like "B*'*'"
                    Dim start = Number(c.Substring(1, c.IndexOf(" "c) - 1), Globalization.NumberStyles.HexNumber)
                    Dim text = c.Substring(c.IndexOf("'"c) + 1, c.LastIndexOf("'"c) - c.IndexOf("'"c) - 1)
                    For i = 0 To text.Length - 1 : eeprom((start + i) Mod 256) = CByte(AscW(text(i)) And 255) : Next
                Case c Like "[GP] * *" AndAlso (c(0) = "G"c Or inverted)
                    Dim parts = c.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    Dim start = Number(parts(1), Globalization.NumberStyles.HexNumber)
                    For i = 0 To Number(parts(2), Globalization.NumberStyles.HexNumber) - 1
                        Dim b = eeprom((start + i) Mod 256)
                        If c(0) = "G"c Then
                            value &= b.ToString("X2") & " "
                        ElseIf b = 0 Then
                            Exit For
                        Else
                            value &= ChrW(b)
                        End If
                    Next
                Case c.StartsWith("Z") : macro = c.Substring(1)
                Case c.StartsWith("D") : delay = Number(c.Substring(1))
                Case c.StartsWith("s") : speed = Number(c.Substring(1))
                Case c.StartsWith("u") : ramp = Number(c.Substring(1))
                Case c = "hf", c = "hh" : halfStep = c = "hh"
                Case c = "r0", c = "r1" : reverse = c = "r1"
                Case c = "n" : value = Remaining().ToString()
                Case c.StartsWith("n") : steps = Number(c.Substring(1)) : started = DateTime.Now : continuous = False
                Case c = "c" : continuous = True
                Case c = "x" : continuous = False : steps = 0
                Case c Like "ma[012]" : motorA = Number(c.Substring(2))
                Case c Like "mb[012]" : motorB = Number(c.Substring(2))
                Case c = "ea1" : enableA = 1
                Case c Like "wa #*" : pwmA = Number(c.Substring(2))
                Case c Like "wb #*" : pwmB = Number(c.Substring(2))
                Case c Like "wa-[ad]" : pwmOnA = c.EndsWith("a")
                Case c Like "wb-[ad]" : pwmOnB = c.EndsWith("a")
                Case c Like "d[ab]-[io]" : lineOut(c(1)) = c.EndsWith("o")
                Case c Like "d[ab][01]" : lineHigh(c(1)) = c.EndsWith("1")
                Case c Like "d[ab]"
                    value = If(lineOut(c(1)), If(lineHigh(c(1)), "1", "0"), UserInput(c))
                Case c = "v" : value = UserInput("v")
                Case Else : Throw New FormatException()
            End Select
        Catch ex As Exception
            If errors Then value = "Error"
        End Try
        Reply(value)
    End Sub
End Module
