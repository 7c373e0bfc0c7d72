Imports Xunit

Public Class ConversionsTests
	<Fact>
	Public Sub GUIDToByteReversesTheFirstThreeGroups()
		Dim GUID(15) As Byte
		GUIDToByte("{027261e8-7202-11d2-bc7b-006008d181c4}", GUID)
		' Worked example: 027261e8 becomes E8 61 72 02, 7202 becomes 02 72 and 11d2 becomes D2 11,
		' while bc7b-006008d181c4 keeps its order.
		Assert.Equal(New Byte() {&HE8, &H61, &H72, &H2, &H2, &H72, &HD2, &H11, &HBC, &H7B, &H0, &H60, &H8, &HD1, &H81, &HC4}, GUID)
	End Sub

	<Fact>
	Public Sub StringToByteEndsTheBytesWithANul()
		' Three bytes hold the two characters and the closing NUL.
		Dim ByteArray(2) As Byte
		StringToByte("AB", ByteArray)
		Assert.Equal(New Byte() {65, 66, 0}, ByteArray)
	End Sub
End Class
