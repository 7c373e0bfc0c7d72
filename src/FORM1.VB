Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Friend Class Form1
    Inherits System.Windows.Forms.Form
    Public ServerHandle As Integer
    Public ItemHandle As Integer
    Public StartTime As Date
    Public Endtime As Date
    Public GetBounds As Integer

    <System.STAThread()> Public Shared Sub Main()
        'Run Form 1
        System.Windows.Forms.Application.Run(My.Forms.Form1)
    End Sub

    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'This is the main form.
        ServerHandle = -1
        ItemHandle = -1

        ' Initialize COM and create our client object
        WtHDAClientCoInit()
    End Sub

    Private Sub Connect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Connect.Click
        ConnectForm.DefInstance.Show()
    End Sub

    Private Sub SelectItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SelectItem.Click
        ItemForm.DefInstance.Show()
    End Sub

    Private Sub Form1_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' disconnect before closing the HDA object
        If ServerHandle <> -1 Then
            eventArgs.Cancel = True
            DisconnectHDA(ServerHandle)
            ServerHandle = -1
            'Disconnect timer.
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        'All setup forms close on disconnecting from the HDA server
        DefInstance.Close()
    End Sub
End Class
