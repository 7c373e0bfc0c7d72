Option Strict Off
Option Explicit On

Partial Friend Class Form1
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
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
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents SelectItem As System.Windows.Forms.Button
	Public WithEvents Connect As System.Windows.Forms.Button
	Public WithEvents EndTxt As System.Windows.Forms.Label
	Public WithEvents StartTxt As System.Windows.Forms.Label
	Public WithEvents ItemName As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.List1 = New System.Windows.Forms.ListBox
		Me.SelectItem = New System.Windows.Forms.Button()
		Me.Connect = New System.Windows.Forms.Button()
		Me.EndTxt = New System.Windows.Forms.Label()
		Me.StartTxt = New System.Windows.Forms.Label()
		Me.ItemName = New System.Windows.Forms.Label()
		Me.Text = "Form1"
		Me.ClientSize = New System.Drawing.Size(588, 353)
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
		Me.Name = "Form1"
		Me.Timer1.Enabled = False
		Me.Timer1.Interval = 500
		Me.List1.Size = New System.Drawing.Size(337, 267)
		Me.List1.Location = New System.Drawing.Point(240, 16)
		Me.List1.TabIndex = 2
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
		Me.SelectItem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.SelectItem.Text = "Select an Item"
		Me.SelectItem.Enabled = False
		Me.SelectItem.Size = New System.Drawing.Size(185, 33)
		Me.SelectItem.Location = New System.Drawing.Point(16, 64)
		Me.SelectItem.TabIndex = 1
		Me.SelectItem.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SelectItem.BackColor = System.Drawing.SystemColors.Control
		Me.SelectItem.CausesValidation = True
		Me.SelectItem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SelectItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.SelectItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SelectItem.TabStop = True
		Me.SelectItem.Name = "SelectItem"
		Me.Connect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Connect.Text = "Connect to HDA Server"
		Me.Connect.Size = New System.Drawing.Size(185, 33)
		Me.Connect.Location = New System.Drawing.Point(16, 16)
		Me.Connect.TabIndex = 0
		Me.Connect.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Connect.BackColor = System.Drawing.SystemColors.Control
		Me.Connect.CausesValidation = True
		Me.Connect.Enabled = True
		Me.Connect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Connect.Cursor = System.Windows.Forms.Cursors.Default
		Me.Connect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Connect.TabStop = True
		Me.Connect.Name = "Connect"
		Me.EndTxt.Text = "End Time:"
		Me.EndTxt.Size = New System.Drawing.Size(345, 17)
		Me.EndTxt.Location = New System.Drawing.Point(240, 336)
		Me.EndTxt.TabIndex = 5
		Me.EndTxt.Visible = False
		Me.EndTxt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.EndTxt.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.EndTxt.BackColor = System.Drawing.SystemColors.Control
		Me.EndTxt.Enabled = True
		Me.EndTxt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EndTxt.Cursor = System.Windows.Forms.Cursors.Default
		Me.EndTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EndTxt.UseMnemonic = True
		Me.EndTxt.AutoSize = False
		Me.EndTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EndTxt.Name = "EndTxt"
		Me.StartTxt.Text = "Start Time: "
		Me.StartTxt.Size = New System.Drawing.Size(345, 17)
		Me.StartTxt.Location = New System.Drawing.Point(240, 312)
		Me.StartTxt.TabIndex = 4
		Me.StartTxt.Visible = False
		Me.StartTxt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StartTxt.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.StartTxt.BackColor = System.Drawing.SystemColors.Control
		Me.StartTxt.Enabled = True
		Me.StartTxt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StartTxt.Cursor = System.Windows.Forms.Cursors.Default
		Me.StartTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartTxt.UseMnemonic = True
		Me.StartTxt.AutoSize = False
		Me.StartTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.StartTxt.Name = "StartTxt"
		Me.ItemName.Text = "ItemName"
		Me.ItemName.Size = New System.Drawing.Size(337, 17)
		Me.ItemName.Location = New System.Drawing.Point(240, 288)
		Me.ItemName.TabIndex = 3
		Me.ItemName.Visible = False
		Me.ItemName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ItemName.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.ItemName.BackColor = System.Drawing.SystemColors.Control
		Me.ItemName.Enabled = True
		Me.ItemName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ItemName.Cursor = System.Windows.Forms.Cursors.Default
		Me.ItemName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ItemName.UseMnemonic = True
		Me.ItemName.AutoSize = False
		Me.ItemName.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.ItemName.Name = "ItemName"
		Me.Controls.Add(List1)
		Me.Controls.Add(SelectItem)
		Me.Controls.Add(Connect)
		Me.Controls.Add(EndTxt)
		Me.Controls.Add(StartTxt)
		Me.Controls.Add(ItemName)
	End Sub
#End Region 
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As Form1
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As Form1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Form1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
