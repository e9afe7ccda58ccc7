' Sends SMS text messages through a modem on SerialPort1 to numbers loaded from an Access table.
' Form1_Load fills ListView1 with number and text rows, and Button2_Click checks that the port
' exists, opens it and calls SendSMS for each checked row. SendSMS gets one or more PDU strings
' from GetPDU, then runs the AT+CMGS exchange for each, calling StartLoop to wait for the modem's
' prompt and reply. StartLoop and SendSMS pass control through the shared _ContSMS flag, which
' SendSMS must clear after each wait. All work runs on the UI thread, kept responsive with
' Application.DoEvents.
Imports SMSSending.SMS.Encoder.SMS
Imports System.Data.OleDb
Imports System.Text
Public Class Form1

    Dim SMSObject As Object
    Dim DataCodingScheme As ENUM_TP_DCS
    Dim ValidPeriod As ENUM_TP_VPF
    Dim PDUCodes As String()

    Dim m_PhoneNo As String = "9000012345"
    Dim m_Message As String = "Hello Friend"
    Dim m_PDULength As Long

    ''' <summary>
    ''' StartLoop sets this True when the awaited reply arrives, and SendSMS resets it to False so
    ''' the next StartLoop call waits again.
    ''' </summary>
    Shared _ContSMS As Boolean = False
    Dim ReadThread As Threading.Thread

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.CheckedItems.Count = 0 Then
            MessageBox.Show("Invalid Selection", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' When SerialPort1.PortName is not among the computer's serial ports, nothing is sent
            ' and PortTimer blinks the off-line picture instead.
            If PortChecking() = False Then
                PortTimer.Start()
                PictureBox1.Image = My.Resources.off_line

            Else

                If SerialPort1.IsOpen = True Then
                    MessageBox.Show("Serial Port already Opened", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    SerialPort1.Open()
                    Me.Cursor = Cursors.WaitCursor

                    ' The progress bar's Value also serves as the sent count shown in the status
                    ' label.
                    ToolStripProgressBar1.Maximum = ListView1.CheckedItems.Count
                    ToolStripProgressBar1.Value = 0
                    ' A failed write or read, or the modem's error, stops the send and still
                    ' closes the port.
                    Try
                        For Each item As ListViewItem In ListView1.CheckedItems
                            m_PhoneNo = item.Text
                            m_Message = item.SubItems(1).Text
                            SendSMS()
                            ' A two-second pause follows each message, and DoEvents then lets the
                            ' progress bar and status label repaint while this loop holds the UI
                            ' thread.
                            System.Threading.Thread.Sleep(2000)
                            ToolStripProgressBar1.Value += 1
                            ToolStripStatusLabel2.Text = "No of SMS Sent: " & ToolStripProgressBar1.Value
                            Application.DoEvents()

                        Next
                        ToolStripStatusLabel1.Text = "Send Completed"
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Finally
                        Me.Cursor = Cursors.Default
                        SerialPort1.Close()
                    End Try
                End If

            End If


        End If
    End Sub
    Private Sub SendSMS()
        ' Every number gets the +91 prefix and is encoded in the default alphabet with no status
        ' report.
        PDUCodes = GetPDU("+91" + m_PhoneNo, ENUM_TP_DCS.DefaultAlphabet, False, m_Message)
        ' A long message has one PDU per part, and each part is sent in turn.
        For Part As Integer = 0 To PDUCodes.Length - 1
            ' AT+CMGS takes the TPDU length in octets, so this drops the SMSC part: its length
            ' byte plus the number of octets that byte gives. For a 40-character PDU starting
            ' "00", this gives (40 - 0 - 2) / 2 = 19.
            m_PDULength = ((PDUCodes(Part).Length - Val("&H" & Mid(PDUCodes(Part), 1, 2)) * 2 - 2) / 2)

            ' ATE0 turns echo off, AT+CMEE=1 asks for numbered error codes and AT+CMGF=0 selects
            ' PDU mode. Their replies are not read here, and the one-second pause gives the modem
            ' time before AT+CMGS.
            SerialPort1.WriteLine("ATE0" & vbCrLf)
            SerialPort1.WriteLine("ATE0" & vbCrLf)
            SerialPort1.WriteLine("AT+CMEE=1" & vbCrLf)
            SerialPort1.WriteLine("AT+CMGF=?" & vbCrLf)
            SerialPort1.WriteLine("AT+CMGF=0" & vbCrLf)
            System.Threading.Thread.Sleep(1000)
            SerialPort1.WriteLine("AT+CMGS=" & m_PDULength & vbCrLf)

            ' Waits for the > prompt that asks for the PDU.
            While Not StartLoop()
                Application.DoEvents()
            End While
            ' The flag must be cleared here. If it stays True, StartLoop skips its loop and
            ' returns False, so the next wait never ends.
            _ContSMS = False
            ' Chr(26) is Ctrl-Z, which ends the PDU input and tells the modem to send it.
            PDUCodes(Part) = PDUCodes(Part) & Chr(26)
            SerialPort1.WriteLine(PDUCodes(Part))

            ' Waits for the +CMGS: reply that confirms this part was sent.
            While Not StartLoop()
                Application.DoEvents()
            End While




            _ContSMS = False
        Next
        ToolStripStatusLabel1.Text = m_PhoneNo
        Application.DoEvents()
    End Sub
    Private Function StartLoop() As Boolean

        Dim Message As String = Nothing
        ' A VB array bound makes this buffer ReadBufferSize + 1 bytes, so a read of ReadBufferSize
        ' bytes always fits.
        Dim ReadBuffer(SerialPort1.ReadBufferSize) As Byte


        ' StartLoop returns only after ">" or "+CMGS:" has been read, and throws on an error
        ' reply. The text it checks builds up only within one call, from the bytes each read gives.
        While Not _ContSMS
            ' BytesToRead converts to True when nonzero, so the loop spins without sleeping until
            ' data arrives.
            While SerialPort1.BytesToRead

                Dim Count As Integer = SerialPort1.Read(ReadBuffer, 0, SerialPort1.ReadBufferSize)
                Message &= Encoding.ASCII.GetString(ReadBuffer, 0, Count)
                If Message.Contains(">") Then
                    _ContSMS = True
                    Return True
                ElseIf Message.Contains("+CMGS:") Then
                    _ContSMS = True
                    Message = String.Empty
                    ReDim ReadBuffer(SerialPort1.ReadBufferSize)
                    Return True
                ElseIf Message.Contains("ERROR") Then
                    Throw New IO.IOException(Message.Trim)
                End If
            End While
        End While
    End Function
    Private Function GetPDU(ByVal DestNumber As String, ByVal DataCodingScheme As ENUM_TP_DCS, ByVal StatusReport As Boolean, ByVal UserData As String) As String()
        Dim PDU() As String
        ' SMSObject is typed Object, so the calls below are late bound and work on either encoder
        ' type.
        SMSObject = New SMS.Encoder.SMS
        Dim IsConcatenated As Integer
        Select Case DataCodingScheme
            Case ENUM_TP_DCS.DefaultAlphabet
                If UserData.Length > 160 Then
                    SMSObject = New SMS.Encoder.ConcatenatedShortMessage
                    IsConcatenated = 1
                End If
            Case ENUM_TP_DCS.UCS2
                If UserData.Length > 70 Then
                    SMSObject = New SMS.Encoder.ConcatenatedShortMessage
                    IsConcatenated = 1
                End If
        End Select


        With SMSObject
            .TP_Destination_Address = DestNumber

            .TP_Data_Coding_Scheme = DataCodingScheme
            .TP_Message_Reference = 0
            .TP_User_Data = UserData

        End With
        ' IsConcatenated stays 0 unless the text goes over one SMS (160 default-alphabet or 70 UCS2
        ' characters). Then a concatenated message is built, and GetEMSPDUCode returns one PDU per
        ' part.
        If IsConcatenated = 0 Then
            ReDim PDU(0)
            PDU(0) = SMSObject.GetSMSPDUCode
        Else
            PDU = SMSObject.GetEMSPDUCode
        End If

        Return PDU

    End Function
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Data.mdb is opened through the Jet OLE DB provider by a path relative to the working
        ' directory, and Fill opens and closes the connection itself.
        Dim Con As New OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0; data source=Data.mdb;")
        Dim adapter As New OleDbDataAdapter("select CellNo,Message from SMSList", Con)
        Dim ds As New DataSet()
        adapter.Fill(ds)

        ' Each SMSList row becomes one item: CellNo is the item text and Message is subitem 1,
        ' which Button2_Click reads back as the number and the text.
        For Each row As DataRow In ds.Tables(0).Rows()
            Dim Item As ListViewItem
            Item = ListView1.Items.Add(row(0))
            Item.SubItems.Add(row(1))
        Next
        ListView1.Columns(0).Width = 112
    End Sub
    ''' <summary>
    ''' Returns True only when SerialPort1.PortName matches one of the port names the system
    ''' reports.
    ''' </summary>
    Public Function PortChecking() As Boolean
        Dim Flag As Boolean = False
        For Each Port As String In My.Computer.Ports.SerialPortNames
            If SerialPort1.PortName = Port Then Flag = True

        Next
        Return Flag
    End Function

    Private Sub CheckAllLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CheckAllLinkLabel.LinkClicked
        For Each Item As ListViewItem In ListView1.Items
            Item.Checked = True
        Next
    End Sub

    Private Sub UnCheckAllLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles UnCheckAllLinkLabel.LinkClicked
        For Each Item As ListViewItem In ListView1.Items
            Item.Checked = False
        Next
    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Column 1 takes the form width minus column 0 and a 100-pixel margin. For a 600-pixel
        ' form with column 0 at 112, it gets 388 pixels.
        ListView1.Columns(1).Width = Me.Width - (ListView1.Columns(0).Width + 100)
        Button3.Width = ListView1.Columns(1).Width + 40
    End Sub

    Private Sub PortTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortTimer.Tick

        ' Each tick toggles the picture and disposes the image on the off phase, so the off-line
        ' icon blinks at the timer's interval.
        If PictureBox1.Image Is Nothing Then
            PictureBox1.Image = My.Resources.off_line
        Else
            PictureBox1.Image.Dispose()
            PictureBox1.Image = Nothing
        End If
    End Sub
End Class
