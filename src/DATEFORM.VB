Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility
Friend Class DateForm
	Inherits System.Windows.Forms.Form
	Public TimeStamps(100) As Date
	Public Values(100) As Object
	Public Qualities(100) As Integer

    Private Sub DateForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'The second form that allows the user to select a Start and stop time
        Form1.DefInstance.StartTime = VB.DateAndTime.Now
        Text1.Text = CStr(Form1.DefInstance.StartTime)
        Form1.DefInstance.Endtime = VB.DateAndTime.Now
        Text2.Text = CStr(Form1.DefInstance.Endtime)
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim stsOPC As Integer
        Dim Quality As Integer
        Dim Time As String
        Dim Value As String
        Dim Index As Integer
        'The start and end time from text box
        Form1.DefInstance.StartTime = CDate(Text1.Text)
        Form1.DefInstance.Endtime = CDate(Text2.Text)
        'clear List box on the first form.
        Form1.DefInstance.List1.Items.Clear()
        'Update the Labels on the 1st form
        Form1.DefInstance.StartTxt.Text = "Start Time: " & Text1.Text
        Form1.DefInstance.StartTxt.Visible = True
        Form1.DefInstance.EndTxt.Text = "End Time: " & Text2.Text
        Form1.DefInstance.EndTxt.Visible = True
        Form1.DefInstance.GetBounds = Check1.CheckState
        With Form1.DefInstance
            stsOPC = ReadHDAItemValues(.ServerHandle, .ItemHandle, .GetBounds, .StartTime, .Endtime, 100, TimeStamps, Values, Qualities)
        End With
        If stsOPC < 0 Then
            stsOPC = 100
        End If
        'This is needed for the listbox to populate data
        For Index = 1 To stsOPC
            Time = CStr(TimeStamps(Index - 1))
            Time = Time & "   "
            Value = CStr(Values(Index - 1))
            Form1.DefInstance.List1.Items.Add(Time & Value)
        Next Index
        DefInstance.Close()

    End Sub
End Class
