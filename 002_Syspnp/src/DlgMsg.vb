' Shows a message dialog that closes itself five seconds after it is built; the timer starts in
' the constructor and is stopped on close so it cannot tick again.
Imports System.Windows.Forms
Public Class DlgMsg
    Public TimA As Timer
    Sub New(ByVal sMsg As String)
        ' 此调用是设计器所必需的。
        InitializeComponent()
        Lbmsg.Text = sMsg
        TimA = New Timer
        AddHandler TimA.Tick, AddressOf TimA_Tick
        TimA.Interval = 5000
        TimA.Start()

    End Sub
    Private Sub TimA_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub DlgMsg_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        TimA.Stop()
    End Sub
End Class
