Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System
Module Module2
	''' <summary>
	''' Passing the first array element ByRef hands over its address, so numbytes bytes are copied
	''' from there.
	''' </summary>
	Public Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" (ByRef dest As Byte, ByRef source As Byte, ByVal numbytes As Integer)
	
	Public TagHandle(4) As Integer
	
	Private error_Renamed As Integer
	
	Sub MyWriteCallback(ByVal Itemhandle As Integer, ByRef newValue As Object, ByRef DeviceError As Integer)
		DeviceError = 0        ' set to E_FAIL below when UpdateTag reports an error
		' These are separate Ifs, so an unmatched handle changes nothing and equal handles would
		' each be updated.
		If Itemhandle = TagHandle(0) Then
			'Commit to OPC Int variable, returns nonzero (failure) if OS cannot set value.
			Form1.DefInstance.TAG1.Text = CStr(newValue)
			error_Renamed = UpdateTag(TagHandle(0), newValue, 192)
			If error_Renamed <> 0 Then DeviceError = &H80004005 ' E_FAIL
		End If
		If Itemhandle = TagHandle(1) Then
			'Commit to OPC Single variable, returns nonzero (failure) if OS cannot set value.
			Form1.DefInstance.Tag2.Text = CStr(newValue)
			error_Renamed = UpdateTag(TagHandle(1), newValue, 192)
			If error_Renamed <> 0 Then DeviceError = &H80004005 ' E_FAIL
		End If
		If Itemhandle = TagHandle(2) Then
			'Commit a boolean to a string
			Form1.DefInstance.Tag3.Text = CStr(newValue)
			error_Renamed = UpdateTag(TagHandle(2), newValue, 192)
			If error_Renamed <> 0 Then DeviceError = &H80004005 ' E_FAIL
		End If
		If Itemhandle = TagHandle(3) Then
			'Commit a boolean to a String
			Form1.DefInstance.Tag4.Text = CStr(newValue)
			error_Renamed = UpdateTag(TagHandle(3), newValue, 192)
			If error_Renamed <> 0 Then DeviceError = &H80004005 ' E_FAIL
		End If
	End Sub
	Sub MyUnknownItemCallback(ByRef Path As Byte, ByRef Item As Byte)
		Dim i As Object
		Dim Item_path(100) As Byte
		Dim path_item(100) As Byte
		Dim error_str As String
		' Each buffer holds 101 bytes but only 100 are copied, so index 100 stays zero; the loops
		' stop at the first zero byte.
		CopyMemory(path_item(0), Path, 100)
		CopyMemory(Item_path(0), Item, 100)
		
		error_str = "Client Requested Unknown Item: "
		
		For i = 0 To 99
			If path_item(i) <> 0 Then
				error_str = error_str & Chr(path_item(i))
			Else
				Exit For
			End If
		Next i
		
		' The dot is added only for a nonempty path, so "Dev1" and "Tag" give "Dev1.Tag".
		If path_item(0) <> 0 Then error_str = error_str & "."
		
		For i = 0 To 99
			If Item_path(i) <> 0 Then
				error_str = error_str & Chr(Item_path(i))
			Else
				Exit For
			End If
		Next i
		
		Form1.DefInstance.Label5.Text = error_str
		
	End Sub
	
End Module
