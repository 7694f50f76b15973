' Counts a number of seconds down to zero by checking the wall clock every 450 ms, subtracting one
' whenever Now.Second has changed, and stopping the timer at zero.
Imports System.Threading
Imports System.Windows.Forms

Public Class CTSec
    Private m_LeftSecond As Long

    Public bStart As Boolean
    Dim WithEvents TimSec As New System.Timers.Timer

    Private lLastSecond As Integer

    Sub New(ByVal InitSecond As Long)
        If InitSecond < 0 Then InitSecond = 0
        m_LeftSecond = InitSecond
        lLastSecond = Now.Second
        ' At 450 ms the clock is checked more than twice a second, so each change of Now.Second is
        ' normally seen before the next one.
        TimSec.Interval = 450
        TimSec.Enabled = (m_LeftSecond > 0)
    End Sub

    Public Property LeftSecond() As Long
        Get
            Return m_LeftSecond
        End Get
        Set(ByVal value As Long)
            m_LeftSecond = value
            lLastSecond = Now.Second
            TimSec.Enabled = (m_LeftSecond > 0)
        End Set
    End Property

    Private Sub TimSec_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimSec.Elapsed
        If LeftSecond > 0 Then
            ' Setting through the property disables the timer once the count reaches zero.
            If lLastSecond <> Now.Second Then LeftSecond -= 1
        Else
            TimSec.Enabled = False
        End If
        lLastSecond = Now.Second
    End Sub

End Class
