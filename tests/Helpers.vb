<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' WinForms work on one thread with a message loop, as the program does, and
''' answers the dialogs that the program opens.
''' </summary>
Public Module UI
    Private Host As Form
    Private ReadOnly Handled As New HashSet(Of Form)
    Private ReadOnly Listening As New Stack(Of List(Of String))

    ''' <summary>
    ''' Runs Action on the UI thread; an assertion that fails there fails the test.
    ''' </summary>
    Public Sub Run(ByVal Action As Action)
        If Host Is Nothing Then
            Dim Ready As New Threading.ManualResetEvent(False)
            Dim Loop_ As New Threading.Thread(Sub()
                                                  Host = New Form
                                                  Host.CreateControl()
                                                  Dim Handle As IntPtr = Host.Handle
                                                  Ready.Set()
                                                  Application.Run()
                                              End Sub)
            Loop_.IsBackground = True
            Loop_.SetApartmentState(Threading.ApartmentState.STA)
            Loop_.Start()
            Ready.WaitOne()
        End If
        Dim Failure As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            Action()
                        Catch ex As Exception
                            Failure = ex
                        End Try
                    End Sub)
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' Runs Action and returns the texts of the message boxes it shows (where no inner call takes
    ''' them), each answered Yes (or OK); each other dialog it opens is handed to the next of Drivers, which closes it.
    ''' </summary>
    Public Function Dialogs(ByVal Action As Action, ByVal ParamArray Drivers() As Action(Of Form)) As List(Of String)
        Dim Messages As New List(Of String)
        Dim Waiting As New Queue(Of Action(Of Form))(Drivers)
        Dim Failure As Exception = Nothing
        Dim Ticker As New Timer With {.Interval = 50}
        AddHandler Ticker.Tick, Sub()
                                    For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList
                                        Dim Box As Boolean = Open.GetType.Name = "MessageBoxForm"
                                        If Not Open.Modal OrElse Not Open.Visible OrElse (Not Box AndAlso Waiting.Count = 0) OrElse Not Handled.Add(Open) Then Continue For
                                        If Box Then
                                            Listening.Peek.Add(Open.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Open))
                                            Open.DialogResult = DialogResult.Yes
                                        Else
                                            ' Run outside the tick, so that this timer still answers the boxes that the driver's clicks open.
                                            Dim Driver As Action(Of Form) = Waiting.Dequeue()
                                            Open.BeginInvoke(Sub()
                                                                 Try
                                                                     Driver(Open)
                                                                 Catch ex As Exception
                                                                     Failure = ex
                                                                     Open.Close()
                                                                 End Try
                                                             End Sub)
                                        End If
                                    Next
                                End Sub
        Ticker.Start()
        Listening.Push(Messages)
        Try
            Action()
        Finally
            Listening.Pop()
            Ticker.Dispose()
        End Try
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
        Return Messages
    End Function

    ''' <summary>
    ''' Raises an event through the control's protected On... method, as a user's action does.
    ''' </summary>
    Public Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        Target.GetType.GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public).Invoke(Target, {Args})
    End Sub

    Public Sub ClickLink(ByVal Link As LinkLabel)
        Raise(Link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Link.Links(0)))
    End Sub

    Public Sub Choose(ByVal Box As ComboBox, ByVal Index As Integer)
        Box.SelectedIndex = Index
        Raise(Box, "OnSelectionChangeCommitted", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The main screen, opened once as the program opens it: Skip on the activation screen. It is
    ''' never closed, since closing it ends the process.
    ''' </summary>
    Public ReadOnly Property Main As frmMainScreen
        Get
            If Not SMSSending.My.MyProject.Forms.frmMainScreen.Visible Then
                Dim Activation As New SerialKeyForm
                Activation.Show()
                Activation.RTB_10.PerformClick()
            End If
            Return SMSSending.My.MyProject.Forms.frmMainScreen
        End Get
    End Property

    ''' <summary>
    ''' A file beside the program, named as the program names it.
    ''' </summary>
    Public Function Beside(ByVal Name As String) As String
        Return Application.StartupPath & "\" & Name
    End Function

    Public Sub Forget(ByVal ParamArray Names() As String)
        For Each Name As String In Names
            File.Delete(Beside(Name))
        Next
    End Sub

    ''' <summary>
    ''' A new contact list with the given rows of name and phone number, typed in as a user does.
    ''' </summary>
    Public Sub ForgetPhones()
        Main.ListView1.Items(2).Selected = True
        Do While Main.CommPortsListView.Items.Count > 0
            Main.MobileNoTextBox.Text = Main.CommPortsListView.Items(0).Text
            Main.DeleteButton.PerformClick()
        Loop
    End Sub

    Public Sub TypeContacts(ByVal Group As String, ByVal ParamArray Rows()() As String)
        Main.ToolStripButton9.PerformClick()
        Main.GroupComboBox.Text = Group
        For Each Row As String() In Rows
            Dim Boxes As List(Of TextBox) = Main.ControlsPanel.Controls.OfType(Of TextBox).ToList
            Boxes(0).Text = Row(0)
            Boxes(1).Text = Row(1)
            Main.ContactsOKButton.PerformClick()
        Next
    End Sub
End Module

''' <summary>
''' The phone stand-in behind a pseudo-terminal, with a SIM of three phone book entries and three
''' stored messages.
''' </summary>
Public Class Phone
    Implements IDisposable

    Public ReadOnly Port, Log As String
    Private ReadOnly Socat As Process

    Public Sub New(Optional ByVal Refuse As Boolean = False)
        Dim Folder As String = Path.Combine(Path.GetTempPath, "phone" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        Port = Folder & "/tty"
        Log = Folder & "/log.txt"
        File.WriteAllLines(Folder & "/sim.txt", {"PB|Asha|9876512345", "PB|Ravi|+919812300011", "PB|Meena|9000012345",
            "SMS|REC UNREAD|+919876500001|26/12/14,09:30:00+22|Meeting at 10", "SMS|REC READ|+919876500002|26/12/13,18:05:12+22|Order shipped", "SMS|STO UNSENT|9000012345||Call me back"})
        Dim Devices As String = Path.Combine(Path.GetDirectoryName(GetType(Phone).Assembly.Location), "Devices.exe")
        Socat = Process.Start("socat", "pty,link=" & Port & ",raw,echo=0 ""EXEC:mono " & Devices & " modem " & Log & " " & Folder & "/sim.txt" & If(Refuse, " refuse", "") & """")
        For i As Integer = 1 To 100
            If File.Exists(Port) Then Exit For
            Threading.Thread.Sleep(50)
        Next
    End Sub

    ''' <summary>
    ''' The number and text of each message the phone took, in order.
    ''' </summary>
    Public Function Sent() As String()
        Return If(File.Exists(Log), File.ReadAllLines(Log), New String() {})
    End Function

    ''' <summary>
    ''' Registers this phone on the Phone panel, as a user does.
    ''' </summary>
    Public Sub Register(ByVal MobileNo As String, ByVal Type As String)
        Main.MobileNoTextBox.Text = MobileNo
        Main.CommPortComboBox.Text = Port
        Main.MobileTypeComboBox.Text = Type
        Main.SavePhoneButton.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Socat.Kill()
    End Sub
End Class
