' Stand-in for the phone, a device that is not here: a GSM modem that answers AT commands on
' standard input and output. It takes SMS in PDU mode (AT+CMGF=0) and text mode (AT+CMGF=1),
' decodes them and writes number and text to its log; with "refuse" the network refuses every
' message. Its SIM file holds lines "PB|name|number" (the phone book) and
' "SMS|status|number|date|text" (stored messages).
Public Class Modem
    Private ReadOnly LogFile As String
    Private ReadOnly Refuse As Boolean
    Private ReadOnly PhoneBook As New List(Of String())
    Private ReadOnly Messages As New List(Of String())
    Private TextMode As Boolean
    Private Reference As Integer
    Private Output As IO.Stream = Console.OpenStandardOutput

    Public Sub New(ByVal LogFile As String, ByVal SimFile As String, ByVal Refuse As Boolean)
        Me.LogFile = LogFile
        Me.Refuse = Refuse
        For Each Line As String In IO.File.ReadAllLines(SimFile)
            Dim Fields() As String = Line.Split("|"c)
            If Fields(0) = "PB" Then PhoneBook.Add(Fields)
            If Fields(0) = "SMS" Then Messages.Add(Fields)
        Next
    End Sub

    Private Sub Send(ByVal Text As String)
        Dim Bytes() As Byte = Encoding.ASCII.GetBytes(Text)
        Output.Write(Bytes, 0, Bytes.Length)
        Output.Flush()
    End Sub

    Public Sub Run()
        Dim Input As IO.Stream = Console.OpenStandardInput
        Dim Line As New StringBuilder
        Dim Submit As String = Nothing
        Do
            Dim Value As Integer = Input.ReadByte
            If Value < 0 Then Exit Do
            If Submit IsNot Nothing Then
                ' After AT+CMGS the message comes up to Ctrl-Z; Esc drops it.
                If Value = 26 Then Send(Deliver(Submit, Line.ToString.Trim(ControlChars.Cr, ControlChars.Lf)))
                If Value = 26 OrElse Value = 27 Then
                    Submit = Nothing
                    Line.Clear()
                Else
                    Line.Append(ChrW(Value))
                End If
            ElseIf Value = 13 OrElse Value = 10 Then
                Dim Command As String = Line.ToString.Trim
                Line.Clear()
                If Command.ToUpper.StartsWith("AT+CMGS=") Then
                    Submit = Command.Substring(8)
                    Send(vbCrLf & "> ")
                ElseIf Command <> "" Then
                    Send(Answer(Command))
                End If
            Else
                Line.Append(ChrW(Value))
            End If
        Loop
    End Sub

    Private Function Answer(ByVal Command As String) As String
        Dim Upper As String = Command.ToUpper
        Dim Reply As New StringBuilder
        If Upper = "AT+CPIN?" OrElse Upper = "AT+CPIN=?" Then
            Reply.Append(vbCrLf & "+CPIN: READY" & vbCrLf)
        ElseIf Upper.StartsWith("AT+CMGF=") AndAlso Upper <> "AT+CMGF=?" Then
            TextMode = Upper.EndsWith("1")
        ElseIf Upper = "AT+CPBR=?" Then
            Reply.Append(vbCrLf & "+CPBR: (1-" & Math.Max(1, PhoneBook.Count) & "),40,18" & vbCrLf)
        ElseIf Upper.StartsWith("AT+CPBR=") Then
            Dim Range() As String = Upper.Substring(8).Split(","c)
            For i As Integer = CInt(Range(0)) To Math.Min(CInt(Range(Range.Length - 1)), PhoneBook.Count)
                Dim Entry() As String = PhoneBook(i - 1)
                Reply.Append(vbCrLf & "+CPBR: " & i & ",""" & Entry(2) & """," & If(Entry(2).StartsWith("+"), 145, 129) & ",""" & Entry(1) & """" & vbCrLf)
            Next
        ElseIf Upper.StartsWith("AT+CMGL=") Then
            ' Listing stored messages is refused in PDU mode here, while a GSM modem also lists
            ' them in PDU mode, taking a numeric status instead of a quoted one.
            If Not TextMode Then Return vbCrLf & "+CMS ERROR: 302" & vbCrLf
            Dim Kind As String = Upper.Substring(8).Trim(""""c)
            For i As Integer = 1 To Messages.Count
                Dim Stored() As String = Messages(i - 1)
                If Kind <> "ALL" AndAlso Kind <> Stored(1) Then Continue For
                Reply.Append(vbCrLf & "+CMGL: " & i & ",""" & Stored(1) & """,""" & Stored(2) & """,,""" & Stored(3) & """" & vbCrLf & Stored(4) & vbCrLf)
                If Stored(1) = "REC UNREAD" Then Stored(1) = "REC READ"
            Next
        End If
        ' Any command not matched above, such as AT or ATE0, gets OK here, while a GSM modem
        ' answers ERROR to commands it does not support.
        Return Reply.Append(vbCrLf & "OK" & vbCrLf).ToString
    End Function

    ''' <summary>
    ''' Takes a message given after AT+CMGS: in text mode the command names the number, in PDU
    ''' mode it gives the length in octets of the PDU without its SMSC part.
    ''' </summary>
    Private Function Deliver(ByVal Command As String, ByVal Body As String) As String
        Dim Message() As String
        If TextMode Then
            Message = {Command.Trim(""""c), Body}
        Else
            Try
                Message = Decode(Body, CInt(Command))
            Catch ex As Exception
                Return vbCrLf & "+CMS ERROR: 304" & vbCrLf
            End Try
        End If
        If Refuse Then Return vbCrLf & "+CMS ERROR: 331" & vbCrLf
        IO.File.AppendAllText(LogFile, Message(0) & vbTab & Message(1) & vbLf)
        Reference += 1
        Return vbCrLf & "+CMGS: " & Reference & vbCrLf & vbCrLf & "OK" & vbCrLf
    End Function

    ''' <summary>
    ''' The number and text of an SMS-SUBMIT PDU; throws when the PDU does not fit its length or
    ''' its own fields.
    ''' </summary>
    Private Shared Function Decode(ByVal PDU As String, ByVal Length As Integer) As String()
        Dim Octets() As Byte = Enumerable.Range(0, PDU.Length \ 2).Select(Function(i) Convert.ToByte(PDU.Substring(i * 2, 2), 16)).ToArray
        If PDU.Length Mod 2 = 1 OrElse Octets.Length - 1 - Octets(0) <> Length Then Throw New FormatException
        Dim At As Integer = Octets(0) + 1
        Dim First As Byte = Octets(At)
        Dim Digits As Integer = Octets(At + 2)
        Dim Number As String = If(Octets(At + 3) = &H91, "+", "")
        For i As Integer = 0 To Digits - 1
            Number &= Hex((Octets(At + 4 + i \ 2) >> (4 * (i Mod 2))) And 15)
        Next
        At += 4 + (Digits + 1) \ 2
        Dim Coding As Byte = Octets(At + 1)
        At += 2 + {0, 7, 1, 7}((First >> 3) And 3)
        Dim UserLength As Integer = Octets(At)
        Dim UserData() As Byte = Octets.Skip(At + 1).ToArray
        Dim HeaderLength As Integer = If((First And &H40) = 0, 0, UserData(0) + 1)
        If (Coding And 12) = 8 Then
            If UserData.Length <> UserLength Then Throw New FormatException
            Return {Number, Encoding.BigEndianUnicode.GetString(UserData, HeaderLength, UserLength - HeaderLength)}
        End If
        If UserData.Length <> (UserLength * 7 + 7) \ 8 Then Throw New FormatException
        Dim Text As New StringBuilder
        Dim Escaped As Boolean = False
        For i As Integer = (HeaderLength * 8 + 6) \ 7 To UserLength - 1
            Dim Bit As Integer = i * 7
            Dim Septet As Integer = UserData(Bit \ 8) >> (Bit Mod 8)
            If Bit Mod 8 > 1 Then Septet = Septet Or (CInt(UserData(Bit \ 8 + 1)) << (8 - Bit Mod 8))
            Septet = Septet And 127
            If Escaped Then
                Text.Append(SMS.Encoder.SMS.EscapedCharacters(Array.IndexOf(SMS.Encoder.SMS.EscapedValues, CByte(Septet))))
                Escaped = False
            ElseIf Septet = 27 Then
                Escaped = True
            Else
                Text.Append(SMS.Encoder.SMS.DefaultAlphabet(Septet))
            End If
        Next
        Return {Number, Text.ToString}
    End Function
End Class
