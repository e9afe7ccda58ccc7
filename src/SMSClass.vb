Namespace Global.SMS_ClassLibrary

    Public Enum PhoneType
        Other
        GSM
        CDMA
    End Enum

    ''' <summary>
    ''' Sends and reads SMS through a phone on a serial port with AT commands: GSM phones in PDU
    ''' mode, CDMA phones in text mode.
    ''' </summary>
    Public Class SMSClass
        Private Port As IO.Ports.SerialPort
        Private Type As PhoneType

        ''' <summary>
        ''' Opens the port at 9600 baud, 8N1; throws when it can't.
        ''' </summary>
        Public Sub New(ByVal CommPort As String, ByVal Type As PhoneType)
            Me.Type = Type
            Port = New IO.Ports.SerialPort(CommPort, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One)
            Port.Open()
        End Sub

        ''' <summary>
        ''' Returns "Sent" once the phone confirms every part, else the phone's error line or a
        ''' time-out text.
        ''' </summary>
        Public Function SendSMS(ByVal Message As String, ByVal PhoneNo As String, ByVal Password As String) As String
            If Type = PhoneType.CDMA Then
                Ask("AT+CMGF=1" & vbCr)
                Return Submit("AT+CMGS=""" & PhoneNo & """", Message)
            End If
            Ask("AT+CMGF=0" & vbCr)
            Dim Result As String = ""
            For Each PDU As String In GetPDUs(Message, PhoneNo)
                ' The length given is in octets, without the SMSC part "00".
                Result = Submit("AT+CMGS=" & (PDU.Length \ 2 - 1), PDU)
                If Result <> "Sent" Then Exit For
            Next
            Return Result
        End Function

        Private Function GetPDUs(ByVal Message As String, ByVal PhoneNo As String) As String()
            Dim Coding As SMSSending.SMS.Encoder.SMS.ENUM_TP_DCS = SMSSending.SMS.Encoder.SMS.ENUM_TP_DCS.UCS2
            If SMSSending.SMS.Encoder.SMS.FitsDefaultAlphabet(Message) Then Coding = SMSSending.SMS.Encoder.SMS.ENUM_TP_DCS.DefaultAlphabet
            Dim Concatenated As Boolean = Message.Length > If(Coding = SMSSending.SMS.Encoder.SMS.ENUM_TP_DCS.UCS2, 70, 160)
            Dim Encoder As SMSSending.SMS.Encoder.SMS = If(Concatenated, New SMSSending.SMS.Encoder.ConcatenatedShortMessage, New SMSSending.SMS.Encoder.SMS)
            Encoder.TP_Destination_Address = PhoneNo
            Encoder.TP_Data_Coding_Scheme = Coding
            Encoder.TP_User_Data = Message
            If Concatenated Then Return CType(Encoder, SMSSending.SMS.Encoder.ConcatenatedShortMessage).GetEMSPDUCode
            Return {Encoder.GetSMSPDUCode}
        End Function

        Private Function Submit(ByVal Command As String, ByVal Text As String) As String
            Dim Reply As String = Ask(Command & vbCr, True)
            If Reply.Contains("> ") Then Reply = Ask(Text & Chr(26))
            If Reply.Contains("+CMGS:") Then Return "Sent"
            Return Reply.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Last
        End Function

        ''' <summary>
        ''' Writes Text and reads the reply until a line says OK or ERROR (or, with Prompt, the
        ''' phone prompts "> "), or 30 seconds pass.
        ''' </summary>
        Private Function Ask(ByVal Text As String, Optional ByVal Prompt As Boolean = False) As String
            Port.Write(Text)
            Dim Reply As String = ""
            Dim Deadline As Date = Now.AddSeconds(30)
            Do While Now < Deadline
                Reply &= Port.ReadExisting
                Dim Lines() As String = Reply.Split({vbCrLf}, StringSplitOptions.None)
                For i As Integer = 0 To Lines.Length - 2
                    If Lines(i) = "OK" OrElse Lines(i).Contains("ERROR") Then Return Reply
                Next
                If Prompt AndAlso Reply.Contains("> ") Then Return Reply
                Threading.Thread.Sleep(20)
            Loop
            Return Reply & vbCrLf & "Timeout: the phone did not answer"
        End Function

        ''' <summary>
        ''' The SIM phone book, each entry as {name, number}, over the range that AT+CPBR=? gives.
        ''' </summary>
        Public Function ReadPhoneBook() As List(Of String())
            Dim Book As New List(Of String())
            Ask("AT+CPBS=""SM""" & vbCr)
            Dim Range As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(Ask("AT+CPBR=?" & vbCr), "\+CPBR: \((\d+)-(\d+)\)")
            If Not Range.Success Then Return Book
            Dim Entries As String = Ask("AT+CPBR=" & Range.Groups(1).Value & "," & Range.Groups(2).Value & vbCr)
            For Each Entry As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(Entries, "\+CPBR: \d+,""([^""]*)"",\d+,""([^""]*)""")
                Book.Add({Entry.Groups(2).Value, Entry.Groups(1).Value})
            Next
            Return Book
        End Function

        ''' <summary>
        ''' The stored messages of one kind ("ALL", "REC UNREAD", ...) read in text mode, each as
        ''' {index, status, number, date, text}.
        ''' </summary>
        Public Function ReadMessages(ByVal Kind As String) As List(Of String())
            Dim Messages As New List(Of String())
            Ask("AT+CMGF=1" & vbCr)
            Dim List As String = Ask("AT+CMGL=""" & Kind & """" & vbCr)
            For Each Stored As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(List, "\+CMGL: (\d+),""([^""]*)"",""([^""]*)"",[^,]*,""([^""]*)""\r\n(.*)\r\n")
                Messages.Add({Stored.Groups(1).Value, Stored.Groups(2).Value, Stored.Groups(3).Value, Stored.Groups(4).Value, Stored.Groups(5).Value})
            Next
            Return Messages
        End Function

        Public Sub Close()
            Port.Close()
        End Sub
    End Class
End Namespace
