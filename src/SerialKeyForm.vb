#Region "System namespace"
Imports System
Imports System.IO.File
Imports System.IO
Imports System.Text
Imports System.Management
Imports System.Net
#End Region

#Region "Class library namespaces"
Imports SMS_ClassLibrary.MSDAL
Imports SMS_ClassLibrary.STG
Imports System.Math
#End Region

#Region "'System.Windows.Forms' Namespace"
Imports System.Windows.Forms
#End Region


''' <summary>
''' Decides whether the main screen opens with a licensed title or a fixed one. On load, if the
''' stored file in the system folder decodes to a non-empty title, this form hides itself and opens
''' the main screen with that title. Otherwise the user can request a key from a web service by
''' posting the CD number, title and mobile number. The user then submits the key, which is accepted
''' only if it decrypts to the typed title. On a match the title is encoded and saved, so later
''' loads skip this form.
''' </summary>
Public Class SerialKeyForm
    ''' <summary>
    ''' The stored title file is written under this folder by the verify handler and read back from
    ''' it on load.
    ''' </summary>
    Dim Sys_path As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If CDNoTextBox.Text = String.Empty Then
            MessageBox.Show("CD No should be filled")
            Exit Sub
        End If
        If SMSTitleTextBox.Text = String.Empty Then
            MessageBox.Show("SMS Title should be filled")
            Exit Sub
        End If
        Try
            ' The mobile number may be empty, since only the CD number and title are checked
            ' above.
            Dim sRequest As String = "CDNo=" & CDNoTextBox.Text & "&SMSTitle=" & SMSTitleTextBox.Text & "&MobileNo=" & MobileNoTextBox.Text

            Dim objRequest As HttpWebRequest = WebRequest.Create("http://www.activation-service.example/Default.aspx")
            objRequest.Method = "POST"
            objRequest.ContentType = "application/x-www-form-urlencoded"
            objRequest.ContentLength = sRequest.Length

            Dim myWriter As New StreamWriter(objRequest.GetRequestStream, System.Text.Encoding.ASCII)
            myWriter.Write(sRequest)
            myWriter.Close()

            Dim sr As New StreamReader(objRequest.GetResponse.GetResponseStream)
            Dim strRetval As String = sr.ReadToEnd
            sr.Close()

            ' Only the first pipe-separated field is used, and only when the reply contains a
            ' pipe. For example, "SerialKey=ABC|x" fills the key box with ABC, while "Error=Bad|x"
            ' shows "Bad". A reply with no pipe changes nothing.
            Dim ErrStr As String() = strRetval.Split("|")

            If ErrStr.Length > 1 Then
                If ErrStr(0).Contains("SerialKey") Then
                    ' Takes the text after the first "=" up to any second "=".
                    SerialKeyTextBox.Text = ErrStr(0).Split("=")(1)
                Else
                    MessageBox.Show(ErrStr(0).Split("=")(1), "Error!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        Catch ex As Exception
            ' Network failures and a first field without "=" both end here as a plain message.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub SerialKeyForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim VolumeStr As String = GetVolumeSerial(Strings.Left(Environment.GetFolderPath(Environment.SpecialFolder.System), 1))
        Dim SystemKey As String = GetProductKeyByVolume(VolumeStr)

        If IO.File.Exists(Sys_path & "\sysmrni.ini") Then
            Dim SMSTitle As String = ""

            FileOpen(1, Sys_path & "\sysmrni.ini", OpenMode.Input)
            ' Each pass overwrites SMSTitle, so the last field read in the file is the one used.
            While Not EOF(1)
                Input(1, SMSTitle)
            End While
            FileClose(1)

            ' False decodes, matching the True used when the verify handler saved it.
            SMSTitle = Enc_Dec_String(SMSTitle, False)
            If Not SMSTitle = String.Empty Then
                m_ValidSerialKey = True
                ' The form is made invisible in several ways because it stays loaded while the
                ' main screen runs.
                Me.WindowState = FormWindowState.Minimized
                Me.ShowInTaskbar = False
                Me.Opacity = 0
                Me.Hide()
                frmMainScreen.SMSTitle = SMSTitle
                frmMainScreen.Show()
                frmMainScreen.WindowState = FormWindowState.Normal
                frmMainScreen.Activate()
                frmMainScreen.Focus()
            End If
        End If
    End Sub

    Private Sub RTB_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB_9.Click

        If CDNoTextBox.Text = String.Empty Then
            MessageBox.Show("CD No should be filled")
            Exit Sub
        End If
        If SMSTitleTextBox.Text = String.Empty Then
            MessageBox.Show("SMS Title should be filled")
            Exit Sub
        End If
        Dim sk As New SerialKeyClass
        ' The key counts as valid only when its decrypted text equals the typed title.
        Dim DkeyStr As String = sk.GetActivationKeyDecrypt(SerialKeyTextBox.Text)

        If DkeyStr = SMSTitleTextBox.Text Then
            Dim EncTitle As String = Enc_Dec_String(DkeyStr, True)
            ' Output mode replaces any earlier file with the single encoded line that the load
            ' handler reads on the next start.
            FileOpen(1, Sys_path & "\sysmrni.ini", OpenMode.Output)
            PrintLine(1, EncTitle)
            FileClose(1)
            m_ValidSerialKey = True
            Me.Hide()
            frmMainScreen.SMSTitle = DkeyStr
            frmMainScreen.Show()
        Else
            MessageBox.Show("Invalid Serial Key", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub RTB_10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTB_10.Click
        ' The main screen opens with a fixed title while the valid-key flag stays false.
        m_ValidSerialKey = False
        Me.Hide()
        frmMainScreen.SMSTitle = "JalveTo Technologies"
        frmMainScreen.Show()
    End Sub
End Class
