Imports System.Windows.Forms
Imports Xunit

' The forms share their default instances, so no two tests may run at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test drives the real forms through their shared default instances. Each test gets a new
''' instance of this class, so the constructor runs before every test and Dispose runs after it.
''' </summary>
Public Class FormTests
	Implements IDisposable

	''' <summary>
	''' The server list beside the test assembly, passed to the library through the WTHDACLIENT_DATA
	''' variable.
	''' </summary>
	Private Shared ReadOnly DataFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "servers.txt")

	Public Sub New()
		' The variable is set before each test, so that every library call the test makes reads
		' the same servers file.
		Environment.SetEnvironmentVariable("WTHDACLIENT_DATA", DataFile)
	End Sub

	' Every test starts with a new main window and no dialog open.
	Public Sub Dispose() Implements IDisposable.Dispose
		' ToList copies the collection first, because disposing a form removes it from OpenForms
		' during the loop.
		For Each Window As Form In Application.OpenForms.Cast(Of Form).ToList()
			Window.Dispose()
		Next
	End Sub

	' The names in a list, without the NULs that the forms copy in from the library's buffers.
	Private Shared Function Names(ByVal List As ListBox) As String()
		Return List.Items.Cast(Of String).Select(Function(Name) Name.TrimEnd(ChrW(0))).ToArray()
	End Function

	''' <summary>
	''' Opens the connect dialog, picks the server at Index and confirms it. DoEvents runs the
	''' queued messages so that the dialog's close and the main window's updates finish before the
	''' caller checks them. With the test data, 0 is server A and 2 is server B.
	''' </summary>
	Private Shared Sub ConnectTo(ByVal Index As Integer)
		Form1.DefInstance.Connect.PerformClick()
		ConnectForm.DefInstance.List1.SelectedIndex = Index
		ConnectForm.DefInstance.Command1.PerformClick()
		Application.DoEvents()
	End Sub

	<Fact>
	Public Sub StartInitialisesTheLibraryWithNoConnection()
		' Empty the library first, so that only Form_Load's call can load the data file.
		Environment.SetEnvironmentVariable("WTHDACLIENT_DATA", Nothing)
		WtHDAClientCoInit()
		' The variable is restored so that Form_Load's own initialisation can find the servers
		' file.
		Environment.SetEnvironmentVariable("WTHDACLIENT_DATA", DataFile)

		Form1.DefInstance.Show()

		' Three entries, the blank one included, match the three names the connect dialog lists.
		Assert.Equal(3, NumberOfHDAServers(0))
		' -1 marks that no server or item handle is held yet.
		Assert.Equal(-1, Form1.DefInstance.ServerHandle)
		Assert.Equal(-1, Form1.DefInstance.ItemHandle)
		Assert.False(Form1.DefInstance.SelectItem.Enabled)
	End Sub

	<Fact>
	Public Sub ConnectListsTheServersAndConnectsToTheChosenOne()
		Form1.DefInstance.Show()
		Form1.DefInstance.Connect.PerformClick()
		Dim Dialog As ConnectForm = ConnectForm.DefInstance
		Assert.Equal({"Test.Server.A", "", "Test.Server.B"}, Names(Dialog.List1))

		' The blank entry at index 1 must leave the confirm button disabled.
		Dialog.List1.SelectedIndex = 1
		Assert.False(Dialog.Command1.Enabled)
		Dialog.List1.SelectedIndex = 2
		Assert.True(Dialog.Command1.Enabled)
		Dialog.Command1.PerformClick()
		Application.DoEvents()

		Assert.NotEqual(-1, Form1.DefInstance.ServerHandle)
		Assert.True(Form1.DefInstance.SelectItem.Enabled)
		Assert.True(Dialog.IsDisposed)
	End Sub

	<Fact>
	Public Sub ConnectingAgainDisconnectsTheOldConnection()
		Form1.DefInstance.Show()
		ConnectTo(2)
		Dim OldHandle As Integer = Form1.DefInstance.ServerHandle
		' Server B has two items (B.Flow and B.Level), and server A has one, as the check after
		' the second connect shows.
		Assert.Equal(2, NumberOfHDAItems(OldHandle))

		ConnectTo(0)

		' The old handle no longer answers for server B: it is closed, or reused for server A.
		Assert.NotEqual(2, NumberOfHDAItems(OldHandle))
		Assert.Equal(1, NumberOfHDAItems(Form1.DefInstance.ServerHandle))
	End Sub

	<Fact>
	Public Sub ChoosingAnItemTakesItsHandleAndOpensTheDates()
		Form1.DefInstance.Show()
		ConnectTo(2)
		Form1.DefInstance.SelectItem.PerformClick()
		Dim Dialog As ItemForm = ItemForm.DefInstance
		Assert.Equal({"B.Flow", "B.Level"}, Names(Dialog.List1))

		' Taking one second off the start time keeps the check passing when the dates are shown
		' only to the whole second.
		Dim Before As Date = Now.AddSeconds(-1)
		Dialog.List1.SelectedIndex = 1
		Assert.True(Dialog.Command1.Enabled)
		Dialog.Command1.PerformClick()
		Application.DoEvents()

		Assert.NotEqual(-1, Form1.DefInstance.ItemHandle)
		Assert.Equal("B.Level", Form1.DefInstance.ItemName.Text.TrimEnd(ChrW(0)))
		Assert.True(Form1.DefInstance.ItemName.Visible)
		Assert.True(Dialog.IsDisposed)
		Assert.True(DateForm.DefInstance.Visible)
		Assert.InRange(CDate(DateForm.DefInstance.Text1.Text), Before, Now)
		Assert.InRange(CDate(DateForm.DefInstance.Text2.Text), Before, Now)
	End Sub

	<Fact>
	Public Sub ClosingDisconnectsBeforeTheTimerClosesTheWindow()
		Dim Main As Form1 = Form1.DefInstance
		Main.Show()
		ConnectTo(2)
		Dim Handle As Integer = Main.ServerHandle

		' Close does not dispose the window straight away. It disconnects at once, and a timer
		' closes the window later.
		Main.Close()

		Assert.False(Main.IsDisposed)
		Assert.Equal(-1, Main.ServerHandle)
		Assert.Equal(0, NumberOfHDAItems(Handle))
		' Messages are pumped for up to five seconds so that the timer can fire and dispose the
		' window.
		Dim Deadline As Date = Now.AddSeconds(5)
		Do Until Main.IsDisposed OrElse Now > Deadline
			Application.DoEvents()
		Loop
		Assert.True(Main.IsDisposed)
	End Sub
End Class
