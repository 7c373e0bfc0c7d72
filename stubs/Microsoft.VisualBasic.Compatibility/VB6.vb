' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which is not
' to be had under Mono: it holds only the member that this program calls.
Namespace Microsoft.VisualBasic.Compatibility.VB6
	Public Module ListBoxSupport
		' The text of the list's item at Index.
		Public Function GetItemString(ByVal List As System.Windows.Forms.ListBox, ByVal Index As Integer) As String
			Return List.GetItemText(List.Items(Index))
		End Function
	End Module
End Namespace
