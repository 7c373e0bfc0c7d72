' Lists the items that Form1's server connection reports, then swaps Form1's current item handle
' for one to the chosen item and opens DateForm. ItemName is one byte buffer shared by the
' handlers: Load fills it per item, a selection rewrites it from the row text, and Command1 passes
' it to the native lookup, so a row must be selected first.
Option Strict Off
Option Explicit On
Friend Class ItemForm
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				' Set only while DefInstance builds a form, so that form registers itself as the
				' default instance.
				m_vb6FormDefInstance = Me
			Else
				' A Nothing EntryPoint throws on DeclaringType, and the empty Catch then leaves no
				' default instance.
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
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As ItemForm
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As ItemForm
		Get
			' A disposed form cannot be shown again, so a fresh one is built here.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New ItemForm
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As ItemForm)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	Dim nItems As Integer
	Dim ItemName(100) As Byte
	Dim TempString As String
	
	Private Sub ItemForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		nItems = NumberOfHDAItems(Form1.DefInstance.ServerHandle)
		Dim Index As Object
		Dim Index1 As Object
		
		For Index = 0 To nItems - 1
			' ItemName(0) is passed by reference as the start of the buffer, with 100 as its
			' capacity. Each of the first 100 bytes then becomes one character of the row text.
			Err.Number = GetHDAItemName(Form1.DefInstance.ServerHandle, Index, ItemName(0), 100)
			TempString = ""
			For Index1 = 0 To 99
				TempString = TempString & Chr(ItemName(Index1))
			Next Index1
			List1.Items.Add(TempString)
		Next Index
	End Sub
	
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		
		Dim Index1 As Object
		
		For Index1 = 0 To 99
			ItemName(Index1) = 0
			TempString = Mid(VB6.GetItemString(List1, List1.SelectedIndex), Index1 + 1, 1)
			If TempString = "" Then Exit For
			ItemName(Index1) = AscW(TempString)
		Next Index1
		' A zero first byte means there is no name to look up, so the button stays disabled.
		If ItemName(0) = 0 Then
			Command1.Enabled = False
		Else
			Command1.Enabled = True
		End If
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
		' The previous item handle is released before a new one is requested; -1 means Form1 holds
		' none.
		If Form1.DefInstance.ItemHandle <> -1 Then
			Err.Number = ReleaseHDAItemHandle(Form1.DefInstance.ServerHandle, Form1.DefInstance.ItemHandle)
		End If
		
		Form1.DefInstance.ItemHandle = GetHDAItemHandle(Form1.DefInstance.ServerHandle, ItemName(0), 1)
		' A -1 result means the lookup failed, so the button is disabled and Form1's item label is
		' hidden.
		If Form1.DefInstance.ItemHandle <> -1 Then
			Command1.Enabled = True
			Form1.DefInstance.ItemName.Text = VB6.GetItemString(List1, List1.SelectedIndex)
			Form1.DefInstance.ItemName.Visible = True
		Else
			Command1.Enabled = False
			Form1.DefInstance.ItemName.Visible = False
		End If
		DateForm.DefInstance.Show()
		ItemForm.DefInstance.Close()
		
	End Sub
End Class
