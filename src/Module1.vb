' Declares the native entry points the forms use to count and name servers, connect, describe
' attributes and aggregates, resolve items and read their values, plus routines with callback
' signatures. Most functions take a connection handle, hConnect, and the reads also take an item
' handle, which ItemForm obtains from GetHDAItemHandle. Text travels as byte buffers passed
' through their first element, with a separate size argument wherever the library writes into the
' buffer.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Module Module1
	
	'Initialization
	Declare Function WtHDAClientRevision Lib "WtHDAclient" Alias "_WtHDAClientRevision@0" () As Short
	Declare Function WtHDAClientCoInit Lib "WtHDAclient" Alias "_WtHDAClientCoInit@0" () As Integer
	Declare Function NumberOfHDAServers Lib "WtHDAclient" Alias "_NumberOfHDAServers@4" (ByRef MachineName As Byte) As Integer
	Declare Function GetHDAServerName Lib "WtHDAclient" Alias "_GetHDAServerName@12" (ByVal index As Integer, ByRef Buffer As Byte, ByVal BufSize As Integer) As Integer
	''' <summary>
	''' Both names are passed as the first byte of a buffer.
	''' </summary>
	Declare Function ConnectHDA Lib "WtHDAclient" Alias "_ConnectHDA@8" (ByRef MachineName As Byte, ByRef ServerName As Byte) As Integer
	Declare Function DisconnectHDA Lib "WtHDAclient" Alias "_DisconnectHDA@4" (ByVal hConnect As Integer) As Integer
	
	'Attributes
	Declare Function NumberOfHDAAttributes Lib "WtHDAclient" Alias "_NumberOfHDAAttributes@4" (ByVal hConnect As Integer) As Integer
	''' <summary>
	''' AttrID and VT come back through the ByRef Integers, and the name and description fill two
	''' separate buffers, each sized by its own argument.
	''' </summary>
	Declare Function GetHDAAttributeDescr Lib "WtHDAclient" Alias "_GetHDAAttributeDescr@32" (ByVal hConnect As Integer, ByVal index As Integer, ByRef AttrID As Integer, ByRef VT As Integer, ByRef NameBuf As Byte, ByVal BufSize As Integer, ByRef DescBuf As Byte, ByVal dBufSize As Integer) As Integer
	
	'Aggregates
	Declare Function NumberOfHDAAggregates Lib "WtHDAclient" Alias "_NumberOfHDAAggregates@4" (ByVal hConnect As Integer) As Integer
	Declare Function GetHDAAggregateDescr Lib "WtHDAclient" Alias "_GetHDAAggregateDescr@28" (ByVal hConnect As Integer, ByVal index As Integer, ByRef AggrId As Integer, ByRef NameBuf As Byte, ByVal BufSize As Integer, ByRef DescBuf As Byte, ByVal dBufSize As Integer) As Integer
	
	'Items
	Declare Function NumberOfHDAItems Lib "WtHDAclient" Alias "_NumberOfHDAItems@4" (ByVal hConnect As Integer) As Integer
	Declare Function GetHDAItemName Lib "WtHDAclient" Alias "_GetHDAItemName@16" (ByVal hConnect As Integer, ByVal index As Integer, ByRef NameBuf As Byte, ByVal BufSize As Integer) As Integer
	''' <summary>
	''' ItemForm passes 1 as ClientHandle and treats -1 as failure.
	''' </summary>
	Declare Function GetHDAItemHandle Lib "WtHDAclient" Alias "_GetHDAItemHandle@12" (ByVal hConnect As Integer, ByRef ItemName As Byte, ByVal ClientHandle As Integer) As Integer
	Declare Function ReleaseHDAItemHandle Lib "WtHDAclient" Alias "_ReleaseHDAItemHandle@8" (ByVal hConnect As Integer, ByVal hItem As Integer) As Integer
	
	''' <summary>
	''' These VBnet exports take SafeArray parameters by reference, so the native side can return
	''' arrays of time stamps and Object values and, for the value reads, Integer qualities.
	''' MaxValues bounds the request, and the range bounds are passed by reference.
	''' </summary>
	Declare Function ReadHDAItemAttributes Lib "WtHDAclient" Alias "_ReadHDAItemAttributesVBnet@32" (ByVal hConnect As Integer, ByVal hItem As Integer, ByVal AttrID As Integer, ByRef StartTime As Date, ByRef EndTime As Date, ByVal MaxValues As Integer, <MarshalAs(UnmanagedType.SafeArray)> ByRef TimeStamps() As Date, <MarshalAs(UnmanagedType.SafeArray)> ByRef Values() As Object) As Integer
	Declare Function ReadHDAItemValues Lib "WtHDAclient" Alias "_ReadHDAItemValuesVBnet@36" (ByVal hConnect As Integer, ByVal hItem As Integer, ByVal GetBoundingValues As Integer, ByRef StartTime As Date, ByRef EndTime As Date, ByVal MaxValues As Integer, <MarshalAs(UnmanagedType.SafeArray)> ByRef TimeStamps() As Date, <MarshalAs(UnmanagedType.SafeArray)> ByRef Values() As Object, <MarshalAs(UnmanagedType.SafeArray)> ByRef Qualities() As Integer) As Integer
	''' <summary>
	''' ReSampleInterval is passed by reference as a Date, like the range bounds.
	''' </summary>
	Declare Function ReadHDAProcessedItemValues Lib "WtHDAclient" Alias "_ReadHDAProcessedItemValuesVBnet@40" (ByVal hConnect As Integer, ByVal hItem As Integer, ByVal AggregateID As Integer, ByRef StartTime As Date, ByRef EndTime As Date, ByRef ReSampleInterval As Date, ByVal MaxValues As Integer, <MarshalAs(UnmanagedType.SafeArray)> ByRef TimeStamps() As Date, <MarshalAs(UnmanagedType.SafeArray)> ByRef Values() As Object, <MarshalAs(UnmanagedType.SafeArray)> ByRef Qualities() As Integer) As Integer
	
	'Event Notification
	Declare Function EnableHDAErrorNotification Lib "WtHDAclient" Alias "_EnableHDAErrorNotification@4" (ByVal lpFunction As Integer) As Integer
	Declare Function EnableHDAShutdownNotification Lib "WtHDAclient" Alias "_EnableHDAShutdownNotification@8" (ByVal hConnect As Integer, ByVal lpFunction As Integer) As Integer
	Declare Function EnableHDAEventMessages Lib "WtHDAclient" Alias "_EnableHDAEventMessages@4" (ByVal lpFunction As Integer) As Integer
	
	'Other
	Declare Function DisableHDA30MinTimer Lib "WtHDAclient" Alias "_DisableHDA30MinTimer@4" (ByRef AccessCode As Byte) As Integer
	
	'Callbacks
	Public Sub ErrorNotificationCallback(ByVal ErrorCode As Integer, ByRef ErrorText As Byte) 'NOTE Changed Long to Integer
	End Sub
	
	''' <summary>
	''' Text arrives as a ByRef Byte, the first byte of a native buffer, and these bodies do nothing
	''' with it.
	''' </summary>
	Public Sub EventNotificationCallback(ByRef ErrorText As Byte) 'NOTE Changed Long to Integer
	End Sub
	
	Public Sub ShutdownNotificationCallback(ByVal hConnect As Integer) 'NOTE Changed Long to Integer
	End Sub
End Module
