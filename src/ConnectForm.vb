Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class ConnectForm
	Inherits System.Windows.Forms.Form
	'' Lists and allows selection from the list or available HDA servers.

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

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As ConnectForm
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As ConnectForm
        Get
            ' A closed form is disposed, so a fresh default instance is built.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New ConnectForm()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As ConnectForm)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

	Dim nServers As Integer
	Dim MachineName(0 To 100) As Byte ' Buffer to hold the NULL terminated machine name
	Dim TempString As String
	Dim ServerName(0 To 100) As Byte

	Private Sub ConnectForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim index As Object
		'' Retrieve the list of available HDA servers.
		MachineName(0) = 0
		' The first byte set to zero makes MachineName a zero-length null-terminated string; the
		' whole buffer is passed by its first element.
		nServers = NumberOfHDAServers(MachineName(0))
		For index = 0 To nServers - 1 Step 1
			Err.Number = GetHDAServerName(index, ServerName(0), 100)
			TempString = ""
            Dim i As Object
            For i = 0 To 99 Step 1
                TempString = TempString & Chr(ServerName(i))
            Next i
			Call List1.Items.Add(TempString)
		Next index
	End Sub

	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		'' Retrieve the selected server name.

        Dim i As Object
        ' Each character goes into one byte, and zeroing before the end check leaves a null
        ' terminator right after the last character.
        For i = 0 To 99 Step 1
            ServerName(i) = 0
            TempString = Mid(VB6.GetItemString(List1, List1.SelectedIndex), i + 1, 1)
            If TempString = "" Then Exit For
            ServerName(i) = AscW(TempString)
        Next i
		' An empty name keeps Connect disabled.
		If 0 = ServerName(0) Then
			Command1.Enabled = False
		Else
			Command1.Enabled = True
		End If
	End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		'' Connect to the server and enable the item selection menu.

		If Form1.DefInstance.ServerHandle <> -1 Then
			Call DisconnectHDA(Form1.DefInstance.ServerHandle)
			Form1.DefInstance.SelectItem.Enabled = False
		End If
		' ServerName holds the name last copied in by List1_SelectedIndexChanged.
		Form1.DefInstance.ServerHandle = ConnectHDA(MachineName(0), ServerName(0))
		If Form1.DefInstance.ServerHandle <> -1 Then
			Form1.DefInstance.SelectItem.Enabled = True
		End If
		DefInstance.Close()
	End Sub
End Class
