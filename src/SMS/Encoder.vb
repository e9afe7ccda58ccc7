Namespace SMS.Encoder

    ''' <summary>
    ''' One SMS-SUBMIT PDU by GSM 03.40, its text in the GSM 03.38 default alphabet or in UCS2.
    ''' </summary>
    Public Class SMS

        Public Enum ENUM_TP_DCS
            DefaultAlphabet = 0
            UCS2 = 8
        End Enum

        Public Enum ENUM_TP_VPF
            Relative_Format = 16
        End Enum

        ''' <summary>
        ''' The default alphabet, each character at its septet value, and the characters reached
        ''' through the escape septet 27 with the value that follows it.
        ''' </summary>
        Public Const DefaultAlphabet As String = "@£$¥èéùìòÇ" & vbLf & "Øø" & vbCr & "ÅåΔ_ΦΓΛΩΠΨΣΘΞ" & ChrW(27) & "ÆæßÉ !""#¤%&'()*+,-./0123456789:;<=>?¡ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÑÜ§¿abcdefghijklmnopqrstuvwxyzäöñüà"
        Public Const EscapedCharacters As String = "^{}\[~]|€" & vbFormFeed
        Public Shared ReadOnly EscapedValues() As Byte = {20, 40, 41, 47, 60, 61, 62, 64, 101, 10}

        Public Property TP_Destination_Address As String
        Public Property TP_Data_Coding_Scheme As ENUM_TP_DCS
        Public Property TP_Message_Reference As Integer
        Public Property TP_User_Data As String

        Public Shared Function FitsDefaultAlphabet(ByVal Text As String) As Boolean
            For Each c As Char In Text
                If DefaultAlphabet.IndexOf(c) < 0 AndAlso EscapedCharacters.IndexOf(c) < 0 Then Return False
            Next
            Return True
        End Function

        ''' <summary>
        ''' The septets of one character: its own, the escape and its value, or "?" where the
        ''' alphabet lacks it.
        ''' </summary>
        Protected Shared Function Septets(ByVal c As Char) As Byte()
            If c <> ChrW(27) AndAlso DefaultAlphabet.IndexOf(c) >= 0 Then Return {CByte(DefaultAlphabet.IndexOf(c))}
            If EscapedCharacters.IndexOf(c) >= 0 Then Return {27, EscapedValues(EscapedCharacters.IndexOf(c))}
            Return {63}
        End Function

        Public Function GetSMSPDUCode() As String
            Return GetPDU(Nothing, TP_User_Data)
        End Function

        ''' <summary>
        ''' The PDU with its SMSC part "00" (the phone's own SMSC), the user data header Header
        ''' (Nothing for none) and the text Text.
        ''' </summary>
        Protected Function GetPDU(ByVal Header() As Byte, ByVal Text As String) As String
            Dim Number As String = TP_Destination_Address.TrimStart("+"c)
            Dim PDU As New StringBuilder("00")
            PDU.Append(If(Header Is Nothing, "01", "41")).Append(CByte(TP_Message_Reference).ToString("X2"))
            PDU.Append(Number.Length.ToString("X2")).Append(If(TP_Destination_Address.StartsWith("+"), "91", "81"))
            If Number.Length Mod 2 = 1 Then Number &= "F"
            For i As Integer = 0 To Number.Length - 1 Step 2
                PDU.Append(Number(i + 1)).Append(Number(i))
            Next
            PDU.Append("00").Append(CInt(TP_Data_Coding_Scheme).ToString("X2"))

            Dim HeaderLength As Integer = If(Header Is Nothing, 0, Header.Length)
            Dim UserData As New List(Of Byte)
            If Header IsNot Nothing Then UserData.AddRange(Header)
            If TP_Data_Coding_Scheme = ENUM_TP_DCS.UCS2 Then
                UserData.AddRange(Encoding.BigEndianUnicode.GetBytes(Text))
                PDU.Append(UserData.Count.ToString("X2"))
            Else
                ' The septets start at the first septet boundary after the header.
                Dim Bits As Integer = ((HeaderLength * 8 + 6) \ 7) * 7
                Dim Values As New List(Of Byte)
                For Each c As Char In Text
                    Values.AddRange(Septets(c))
                Next
                PDU.Append((Bits \ 7 + Values.Count).ToString("X2"))
                Dim Packed((Bits + Values.Count * 7 + 7) \ 8 - 1) As Byte
                Array.Copy(UserData.ToArray, Packed, HeaderLength)
                For Each Value As Integer In Values
                    Dim Shifted As Integer = Value << (Bits Mod 8)
                    Packed(Bits \ 8) = Packed(Bits \ 8) Or CByte(Shifted And &HFF)
                    If Shifted > &HFF Then Packed(Bits \ 8 + 1) = CByte(Shifted >> 8)
                    Bits += 7
                Next
                UserData = New List(Of Byte)(Packed)
            End If
            Return PDU.Append(BitConverter.ToString(UserData.ToArray).Replace("-", "")).ToString
        End Function
    End Class

    ''' <summary>
    ''' A text too long for one SMS, sent as several PDUs, each with a concatenation header.
    ''' </summary>
    Public Class ConcatenatedShortMessage
        Inherits SMS

        Private Shared LastReference As Byte

        Public Function GetEMSPDUCode() As String()
            ' A part holds 153 septets or 67 UCS2 characters beside its header; an escaped
            ' character is not split from its escape.
            Dim Parts As New List(Of String)
            Dim Part As String = ""
            Dim Length As Integer = 0
            For Each c As Char In TP_User_Data
                Dim Size As Integer = If(TP_Data_Coding_Scheme = ENUM_TP_DCS.UCS2, 1, Septets(c).Length)
                If Length + Size > If(TP_Data_Coding_Scheme = ENUM_TP_DCS.UCS2, 67, 153) Then
                    Parts.Add(Part)
                    Part = ""
                    Length = 0
                End If
                Part &= c
                Length += Size
            Next
            Parts.Add(Part)

            LastReference = CByte((LastReference + 1) Mod 256)
            Dim Result(Parts.Count - 1) As String
            For i As Integer = 0 To Parts.Count - 1
                Result(i) = GetPDU(New Byte() {5, 0, 3, LastReference, CByte(Parts.Count), CByte(i + 1)}, Parts(i))
            Next
            Return Result
        End Function
    End Class
End Namespace
