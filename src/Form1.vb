' Drives the till's cash drawer through one I/O port, &H48C, using XportIO.dll. The button writes
' to that port, and Detect reads it at start-up and again on every one-second Timer1 tick, showing
' the result in cashdrawer_status.
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
    Private Declare Sub InitCommonControls Lib "comctl32.dll" ()
    Private Declare Function OnXportIO Lib "XportIO.dll" () As Short

    Private Declare Function write_io_byte Lib "XportIO.dll" (ByVal address As Integer, ByVal data As Short) As Short
    Private Declare Function read_io_byte Lib "XportIO.dll" (ByVal address As Integer, ByRef data As Short) As Short

    <STAThread()> Shared Sub Main()
        System.Windows.Forms.Application.Run(My.Forms.Form1)
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Form_Initialize()
    End Sub

    Private Sub Detect()
        Dim data As Short
        Dim status As String

        read_io_byte(&H48C, data)
        ' Only bit &H40 is kept, so data is either &H40 or 0 and exactly one branch sets status.
        ' For example, a read of &H47 becomes &H40, which shows as Opened.
        data = data And &H40

        If data = &H40 Then
            status = "Opened"
        End If


        If data = &H0 Then
            status = "Closed"
        End If

        cashdrawer_status.Text = status
    End Sub

    Private Sub Form_Initialize()

        InitCommonControls()

        ChDir(My.Application.Info.DirectoryPath)


        cashdrawer_status.Text = ""
        ' This runs once, before Detect's first port read. If the driver fails to start (0), the
        ' port is not used: no state is shown, the button is off and the timer is stopped.
        If OnXportIO() = 0 Then
            cashdrawer_status.Text = "No driver"
            Command1.Enabled = False
            Timer1.Enabled = False
            Exit Sub
        End If
        Detect()
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' The status label is not updated here; the next timer tick shows the change.
        write_io_byte(&H48C, &H4)
    End Sub


    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Detect()
    End Sub
End Class
