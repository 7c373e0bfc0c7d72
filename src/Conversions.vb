Option Strict Off
Option Explicit On
Imports System
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Module Conversions
    ''' <summary>
    ''' Mid counts from 1 and expects the opening brace; the first three groups are stored
    ''' byte-reversed, so "027261e8" becomes E8 61 72 02.
    ''' </summary>
    Sub GUIDToByte(ByRef strGUID As String, ByRef GUID() As Byte)

        ' Utility subroutine that converts a string representation of a GUID to a byte array.
        ' The incoming data is like:
        '      {027261e8-7202-11d2-bc7b-006008d181c4}
        ' The array format is documented by Microsoft and looks like:
        '      E8 61 72 02 02 72 d2 11 bc 7b 00 60 08 d1 81 c4
        GUID(0) = Val("&H" + Mid(strGUID, 8, 2))
        GUID(1) = Val("&H" + Mid(strGUID, 6, 2))
        GUID(2) = Val("&H" + Mid(strGUID, 4, 2))
        GUID(3) = Val("&H" + Mid(strGUID, 2, 2))

        GUID(4) = Val("&H" + Mid(strGUID, 13, 2))
        GUID(5) = Val("&H" + Mid(strGUID, 11, 2))

        GUID(6) = Val("&H" + Mid(strGUID, 18, 2))
        GUID(7) = Val("&H" + Mid(strGUID, 16, 2))

        ' The last eight bytes come in order.
        GUID(8) = Val("&H" + Mid(strGUID, 21, 2))
        GUID(9) = Val("&H" + Mid(strGUID, 23, 2))
        ' Position 25 is a hyphen, hence the jump from 23 to 26.
        GUID(10) = Val("&H" + Mid(strGUID, 26, 2))
        GUID(11) = Val("&H" + Mid(strGUID, 28, 2))
        GUID(12) = Val("&H" + Mid(strGUID, 30, 2))
        GUID(13) = Val("&H" + Mid(strGUID, 32, 2))
        GUID(14) = Val("&H" + Mid(strGUID, 34, 2))
        GUID(15) = Val("&H" + Mid(strGUID, 36, 2))
    End Sub

    Sub StringToByte(ByRef strString As String, ByRef ByteArray() As Byte)

        Dim idx As Integer

        For idx = 1 To Len(strString)
            ByteArray(idx - 1) = Asc(Mid(strString, idx, 1))
        Next

        ' idx is now Len + 1, so "AB" gives 65 66 0; ByteArray needs Len + 1 slots.
        ByteArray(idx - 1) = 0

    End Sub
End Module
