Imports System.Diagnostics
Imports System.Threading

Public Class DialogTests

    ''' <summary>Runs Act, closing each MsgBox it opens; returns how many it closed.</summary>
    Private Shared Function ClosingMsgBoxes(ByVal Act As Action) As Integer
        Dim Before As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim Closed As Integer = 0
        Using Tim As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler Tim.Tick, Sub()
                                     For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         If Not Before.Contains(Frm) Then Frm.Close() : Closed += 1
                                     Next
                                 End Sub
            Tim.Start()
            Act()
        End Using
        Return Closed
    End Function

    Private Shared Function Ctl(Of T As Control)(ByVal Frm As Form, ByVal sName As String) As T
        Return CType(Frm.Controls.Find(sName, True)(0), T)
    End Function

    ''' <summary>Fills FrmChgPwd of an account whose password is old'pw1 and clicks OK;
    ''' returns how many MsgBoxes it showed, and NewPwd.</summary>
    Private Shared Function ChangePwd(ByVal sOld As String, ByVal sNew As String, ByVal sNew2 As String,
                                      ByRef sNewPwd As String) As Integer
        Using Frm As New FrmChgPwd("stu01", SQLCheck("old'pw1"))
            Frm.Show()
            Ctl(Of TextBox)(Frm, "TxtPwdOld").Text = sOld
            Ctl(Of TextBox)(Frm, "TxtNewPwdA").Text = sNew
            Ctl(Of TextBox)(Frm, "TxtNewPwdB").Text = sNew2
            ChangePwd = ClosingMsgBoxes(Sub() Ctl(Of Button)(Frm, "ButOK").PerformClick())
            sNewPwd = Frm.NewPwd
        End Using
    End Function

    <Fact>
    Public Sub FrmChgPwd_AcceptsValidChange()
        Dim sNewPwd As String = Nothing
        Assert.Equal(0, ChangePwd("old'pw1", "new'pw1", "new'pw1", sNewPwd))
        Assert.Equal("new''pw1", sNewPwd)
    End Sub

    <Theory>
    <InlineData("wrong01", "newpw01", "newpw01")>
    <InlineData("old'pw1", "new1", "new1")>
    <InlineData("old'pw1", "newpw01", "newpw02")>
    Public Sub FrmChgPwd_RefusesBadInput(ByVal sOld As String, ByVal sNew As String, ByVal sNew2 As String)
        Dim sNewPwd As String = Nothing
        Assert.Equal(1, ChangePwd(sOld, sNew, sNew2, sNewPwd))
        Assert.Equal("", sNewPwd)
    End Sub

    <Fact>
    Public Sub DlgKeybd_RaisesKeysAndCapsLock()
        Dim sKeys As String = ""
        Using Frm As New DlgKeybd()
            AddHandler Frm.KeyActive, Sub(Key) sKeys &= Key
            Frm.Show()
            Dim Keys = Ctl(Of FlowLayoutPanel)(Frm, "Flp").Controls.Cast(Of Button).ToList()
            Dim KeyA = Keys.Single(Function(B) B.Text = "a")
            KeyA.PerformClick()
            Keys.Single(Function(B) B.Text = "CapsLock").PerformClick()
            KeyA.PerformClick()
        End Using
        Assert.Equal("aA", sKeys)
    End Sub

    <Fact>
    Public Sub DlgMsg_ShowsTextAndClosesItself()
        Using Dlg As New DlgMsg("帐号已锁定")
            Assert.Equal("帐号已锁定", Dlg.Lbmsg.Text)
            Dim Watch = Stopwatch.StartNew()
            Dlg.ShowDialog()
            Assert.InRange(Watch.Elapsed.TotalSeconds, 4.5, 10)
        End Using
    End Sub

    <Fact>
    Public Sub CTSec_CountsDownAndStopsAtZero()
        ' A second is counted at each change of Now.Second, so 3 take at least about 1.8 s.
        Dim Sec As New CTSec(3)
        Dim Watch = Stopwatch.StartNew()
        While Sec.LeftSecond > 0 AndAlso Watch.Elapsed.TotalSeconds < 6
            Thread.Sleep(100)
        End While
        Assert.Equal(0L, Sec.LeftSecond)
        Assert.InRange(Watch.Elapsed.TotalSeconds, 1.6, 5)

        Sec = New CTSec(100)
        Thread.Sleep(2500)
        Assert.True(Sec.LeftSecond < 100)
        Sec.LeftSecond = 0
        Thread.Sleep(1500)
        Assert.Equal(0L, Sec.LeftSecond)
    End Sub

    <Fact>
    Public Sub SQLCheck_DoublesQuotes()
        Assert.Equal("it''s ''x''", SQLCheck("it's 'x'"))
    End Sub
End Class
