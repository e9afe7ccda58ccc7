' Declares the main messaging form's controls and its shared state as a designer-generated partial
' class. Panels for messages, contacts, the outbox and the phone sit beside toolstrips, list
' views, a serial port and two timers. Private fields hold the contacts, ports and messages
' datasets, an outbox table, encoder settings and flags that track editing, importing and port
' activity. The constructor builds the controls first, and Dispose releases the component
' container before the base form is torn down.
Imports SMS_ClassLibrary
Imports System.Text
Imports SMSSending.SMS.Encoder
Imports NumericControl
Imports System.Data.OleDb
Imports System.Threading
Imports System.Timers
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMainScreen
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets Handles clauses attach their event handlers, and
    ''' assigning a new instance to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents MessagePanel As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ContactsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents RupeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DollerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VariablesToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents ContactsListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ControlsPanel As System.Windows.Forms.Panel
    Friend WithEvents ContactsCancelButton As System.Windows.Forms.Button
    Friend WithEvents ContactsOKButton As System.Windows.Forms.Button
    Friend WithEvents OutBoxPanel As System.Windows.Forms.Panel
    Friend WithEvents OutBoxListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents SendNowToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OutBoxMessageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' SerialPort raises DataReceived on a worker thread, so any handler for it that touches
    ''' controls must marshal back to the UI thread, for example with Invoke.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    ''' <summary>
    ''' System.Timers and System.Threading are imported and each defines a Timer, so these
    ''' declarations must stay fully qualified. Windows Forms timers tick on the UI thread.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PortTimer As System.Windows.Forms.Timer
    Friend WithEvents PhonePanel As System.Windows.Forms.Panel
    Friend WithEvents ImportsSaveToolStripButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Public so other code can set or read the imported rows. It stays Nothing until something
    ''' assigns a table.
    ''' </summary>
    Public ImportedData As DataTable
    Public PhoneField As String = "Phone No"
    ''' <summary>
    ''' Both flags start False and nothing in this class changes them. Whatever sets them must also
    ''' reset them when the edit or import ends.
    ''' </summary>
    Private _ContactsEdit As Boolean = False
    Private OutboxDataTable As DataTable
    Private Imported As Boolean = False
    Private mySMSClass As SMS_ClassLibrary.SMSClass
    Private SecPassword As String = "<password>"
    ''' <summary>
    ''' Starts as PhoneType.Other until another value is assigned.
    ''' </summary>
    Private MobileType As PhoneType = PhoneType.Other
    Private ContactsDS As DataSet
    Private CommPortsDS As DataSet
    Private MessagesDS As DataSet
    Public SMSTitle As String = "Contoso Messaging"
    Private SMSObject As Object
    Private DataCodingScheme As SMS.Encoder.SMS.ENUM_TP_DCS
    Private ValidPeriod As SMS.Encoder.SMS.ENUM_TP_VPF

    ''' <summary>
    ''' The array is Nothing until assigned. Reading its Length or indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Private PDUCodes() As String

    Private m_PhoneNo As String = "5550100123"
    Private m_Message As String = "Hello Alex"
    ''' <summary>
    ''' Defaults to 0 until a PDU length is stored.
    ''' </summary>
    Private m_PDULength As Long

    ''' <summary>
    ''' Nothing until a thread is created. Code that joins or checks this thread must test for
    ''' Nothing first.
    ''' </summary>
    Private ReadThread As Thread
    ''' <summary>
    ''' Starts False, and like the other flags it is only changed by code outside this class.
    ''' </summary>
    Private _PortContSMS As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because the fields above are
    ''' Nothing until it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization,
        ' and only if the container was created. The base Dispose still runs in either case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
