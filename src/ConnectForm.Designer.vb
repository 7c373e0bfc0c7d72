Partial Class ConnectForm
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents List1 As System.Windows.Forms.ListBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ConnectForm))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        ToolTip1.Active = True
        Me.Command1 = New System.Windows.Forms.Button
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Text = "Available HDA Servers"
        Me.ClientSize = New System.Drawing.Size(370, 293)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "ConnectForm"
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Command1.Text = "Connect"
        Me.Command1.Enabled = False
        Me.Command1.Size = New System.Drawing.Size(97, 25)
        Me.Command1.Location = New System.Drawing.Point(136, 224)
        Me.Command1.TabIndex = 1
        Me.Command1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.CausesValidation = True
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.TabStop = True
        Me.Command1.Name = "Command1"
        Me.List1.Size = New System.Drawing.Size(297, 163)
        Me.List1.Location = New System.Drawing.Point(32, 48)
        Me.List1.TabIndex = 0
        Me.List1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.CausesValidation = True
        Me.List1.Enabled = True
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = True
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Sorted = False
        Me.List1.TabStop = True
        Me.List1.Visible = True
        Me.List1.MultiColumn = False
        Me.List1.Name = "List1"
        Me.Controls.Add(Command1)
        Me.Controls.Add(List1)
	End Sub
#End Region 
End Class
