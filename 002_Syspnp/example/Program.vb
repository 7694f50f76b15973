' A caller of the Syspnp dialogs: a countdown runs while the keyboard, the password change and
' the message are shown in turn; the message reports what came back.
Module Program
    Sub Main()
        Application.EnableVisualStyles()
        Dim Sec As New CTSec(300)

        Dim sKeys As String = ""
        Using Keybd As New DlgKeybd()
            AddHandler Keybd.KeyActive, Sub(Key) sKeys &= Key
            Keybd.ShowDialog()
        End Using

        ' The stored password of the sample account, passed in the form SQLCheck returns.
        Dim sNewPwd As String
        Using ChgPwd As New FrmChgPwd("student01", SQLCheck("student'01"))
            ChgPwd.ShowDialog()
            sNewPwd = ChgPwd.NewPwd
        End Using

        Dim sMsg As String = "键入: " & sKeys & vbCrLf &
            If(sNewPwd = "", "未接受新密码", "新密码: " & sNewPwd) & vbCrLf &
            "剩余 " & Sec.LeftSecond & " 秒"
        Using Msg As New DlgMsg(sMsg)
            Msg.ShowDialog()
        End Using
    End Sub
End Module
