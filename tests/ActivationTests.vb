''' <summary>
''' Tests the activation screen, SerialKeyForm, by driving it on the UI thread through UI.Run and
''' collecting the message boxes it shows through Dialogs. Because the licensing library here
''' accepts no key, OK always ends in a refusal and m_ValidSerialKey stays False, while Skip still
''' opens the main screen. The Internet link is tested twice: once against the activation server
''' started from Devices.exe on port 8089, whose refusal text must reach the user, and once with
''' nothing listening.
''' </summary>
Public Class ActivationTests

    ''' <summary>
    ''' The form is shown before its boxes are filled and is returned still open, so each caller
    ''' decides whether to close it; the serial key is always "ABCD-1234", which the licensing
    ''' library here never accepts.
    ''' </summary>
    Private Shared Function Activation(ByVal CDNo As String, ByVal Title As String) As SerialKeyForm
        Dim Form As New SerialKeyForm
        Form.Show()
        Form.CDNoTextBox.Text = CDNo
        Form.SMSTitleTextBox.Text = Title
        Form.SerialKeyTextBox.Text = "ABCD-1234"
        Return Form
    End Function

    <Fact>
    Public Sub StartOpensTheActivationScreen()
        UI.Run(Sub()
                   Dim Form As New SerialKeyForm
                   Form.Show()
                   Assert.True(Form.Visible)
                   Assert.Equal("Serial Key", Form.Text)
                   Form.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub OKNeedsBothFieldsAndRefusesAnyKey()
        UI.Run(Sub()
                   Assert.Equal({"CD No should be filled"}, Dialogs(AddressOf Activation("", "Title").RTB_9.PerformClick))
                   Assert.Equal({"SMS Title should be filled"}, Dialogs(AddressOf Activation("CD1", "").RTB_9.PerformClick))
                   Dim Form As SerialKeyForm = Activation("CD1", "Title")
                   Assert.Equal({"Invalid Serial Key"}, Dialogs(AddressOf Form.RTB_9.PerformClick))
                   Assert.True(Form.Visible)
                   ' m_ValidSerialKey is a shared module field, so checking it after the click
                   ' shows that no test run has marked the program as licensed.
                   Assert.False(SMS_ClassLibrary.MSDAL.m_ValidSerialKey)
                   Form.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SkipOpensTheMainScreenUnlicensed()
        UI.Run(Sub()
                   Dim Form As SerialKeyForm = Activation("", "")
                   Form.RTB_10.PerformClick()
                   ' Skip hides the activation form and shows the shared main screen, which later
                   ' tests reach through UI.Main without closing it.
                   Assert.False(Form.Visible)
                   Assert.True(Main.Visible)
                   Assert.Equal("JalveTo Technologies", Main.Text)
                   Assert.False(SMS_ClassLibrary.MSDAL.m_ValidSerialKey)
               End Sub)
    End Sub

    <Fact>
    Public Sub InternetNeedsBothFields()
        UI.Run(Sub()
                   Assert.Equal({"CD No should be filled"}, Dialogs(Sub() ClickLink(Activation("", "Title").LinkLabel1)))
                   Assert.Equal({"SMS Title should be filled"}, Dialogs(Sub() ClickLink(Activation("CD1", "").LinkLabel1)))
               End Sub)
    End Sub

    <Fact>
    Public Sub InternetShowsTheServersRefusal()
        ' The server runs as its own mono process from the test output folder; the loop tries to
        ' connect up to 100 times, 100 ms apart (about ten seconds), and stops as soon as the
        ' listener accepts a connection.
        Dim Server As Process = Process.Start("mono", Path.Combine(Path.GetDirectoryName(GetType(Phone).Assembly.Location), "Devices.exe") & " activation 8089")
        For Attempt As Integer = 1 To 100
            Try
                Call New Net.Sockets.TcpClient("127.0.0.1", 8089).Close()
                Exit For
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Try
            UI.Run(Sub()
                       Dim Form As SerialKeyForm = Activation("CD1", "Title")
                       Assert.Equal({"Activation refused"}, Dialogs(Sub() ClickLink(Form.LinkLabel1)))
                       ' A refused activation leaves the typed serial key as it was.
                       Assert.Equal("ABCD-1234", Form.SerialKeyTextBox.Text)
                       Form.Close()
                   End Sub)
        Finally
            ' Killing the server in Finally frees port 8089 even when an assertion fails, since
            ' its accept loop never ends by itself.
            Server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub InternetWithoutTheServerShowsTheError()
        UI.Run(Sub()
                   Dim Form As SerialKeyForm = Activation("CD1", "Title")
                   ' Only one message is expected, and it must differ from the server's refusal,
                   ' because its exact text comes from the failed connection.
                   Dim Messages As List(Of String) = Dialogs(Sub() ClickLink(Form.LinkLabel1))
                   Assert.Single(Messages)
                   Assert.NotEqual("Activation refused", Messages(0))
                   Form.Close()
               End Sub)
    End Sub
End Class
