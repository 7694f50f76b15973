' Change-password dialog for one account: the caller passes the account and its current password,
' and NewPwd receives the new password only after ButOK_Click's checks pass. Leaving the confirm
' box runs an early mismatch check and clears both new-password fields.
Imports System.Windows.Forms
Public Class FrmChgPwd
    Dim m_Account As String
    Dim m_Pwd As String
    Public NewPwd As String
    Sub New(ByVal Account As String, ByVal sPwd As String)
        ' 此调用是设计器所必需的。
        InitializeComponent()
        m_Account = Account
        m_Pwd = sPwd
        LbAcc.Text = "[" & Account & "]"
        ' Stays empty unless every check in ButOK_Click passes.
        NewPwd = ""
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
    ''' <summary>
    ''' Compares trimmed text; ButOK_Click repeats the comparison on the SQLCheck results.
    ''' </summary>
    Private Sub TxtNewPwdB_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtNewPwdB.Validated
        If Me.TxtNewPwdB.Text.Trim <> Me.TxtNewPwdA.Text.Trim Then
            MsgBox("验证密码与新密码不符请重新输入！", MsgBoxStyle.Information, My.Application.Info.Title)
            Me.TxtNewPwdA.Text = ""
            Me.TxtNewPwdB.Text = ""
            Me.TxtNewPwdA.Focus()
        End If
    End Sub
    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Dim sOldPwd As String
        Dim sNewPwd As String
        Dim sNewPwd2 As String
        sOldPwd = SQLCheck(Me.TxtPwdOld.Text)
        sNewPwd = SQLCheck(Me.TxtNewPwdA.Text)
        sNewPwd2 = SQLCheck(Me.TxtNewPwdB.Text)
        ' Checks run in order and stop at the first failure: old password, then at least 6
        ' characters, then match. A 5-character new password fails even when both boxes agree.
        If sOldPwd <> m_Pwd Then
            MsgBox("旧密码验证失败！", MsgBoxStyle.Information, My.Application.Info.Title)
        ElseIf sNewPwd.Length < 6 Then
            MsgBox("新密码不能少于6位！", MsgBoxStyle.Information, My.Application.Info.Title)
        ElseIf sNewPwd <> sNewPwd2 Then
            Me.TxtNewPwdA.Text = ""
            Me.TxtNewPwdB.Text = ""
            Me.TxtNewPwdA.Focus()
            MsgBox("验证密码与新密码不符请重新输入！", MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            Me.NewPwd = sNewPwd
            Exit Sub
        End If
    End Sub

End Class
