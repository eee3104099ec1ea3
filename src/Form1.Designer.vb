<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cashdrawer_status As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Timer1 = New System.Windows.Forms.Timer(components)
        Me.Command1 = New System.Windows.Forms.Button
        Me.cashdrawer_status = New System.Windows.Forms.Label
        Me.SuspendLayout()
        ToolTip1.Active = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "CashDrawer VB sample"
        Me.ClientSize = New System.Drawing.Size(315, 137)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "Form1"
        Me.Timer1.Interval = 1000
        Me.Timer1.Enabled = True
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command1.Text = "Open Cash Drawer"
        Me.Command1.Size = New System.Drawing.Size(145, 104)
        Me.Command1.Location = New System.Drawing.Point(16, 16)
        Me.Command1.TabIndex = 0
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.CausesValidation = True
        Me.Command1.Enabled = True
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.TabStop = True
        Me.Command1.Name = "Command1"
        Me.cashdrawer_status.Text = "Label1"
        Me.cashdrawer_status.Size = New System.Drawing.Size(105, 25)
        Me.cashdrawer_status.Location = New System.Drawing.Point(192, 32)
        Me.cashdrawer_status.TabIndex = 1
        Me.cashdrawer_status.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cashdrawer_status.BackColor = System.Drawing.SystemColors.Control
        Me.cashdrawer_status.Enabled = True
        Me.cashdrawer_status.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cashdrawer_status.Cursor = System.Windows.Forms.Cursors.Default
        Me.cashdrawer_status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cashdrawer_status.UseMnemonic = True
        Me.cashdrawer_status.Visible = True
        Me.cashdrawer_status.AutoSize = False
        Me.cashdrawer_status.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cashdrawer_status.Name = "cashdrawer_status"
        Me.Controls.Add(Command1)
        Me.Controls.Add(cashdrawer_status)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
