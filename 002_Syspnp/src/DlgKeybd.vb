' Builds an on-screen keyboard when constructed and reports each key press to listeners through
' KeyActive. CreateKey adds one button per code to the Flp panel, sized from the ButKey template.
' All these buttons share one click handler, which keeps the CapsLock state.
Imports System.Windows.Forms
Public Class DlgKeybd
    Public Event KeyActive(ByVal Key As String)
    Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()
        Me.CreateKey()
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
    Sub CreateKey()
        Dim ic As Integer
        Dim But As Button
        ' Codes &H21 through &H60 become character keys and the last code, &H61, becomes the
        ' CapsLock key, so the loop makes 65 buttons.
        For ic = &H21 To &H61
            But = New Button
            But.Size = Me.ButKey.Size
            But.Visible = True
            But.BackColor = Color.WhiteSmoke
            If ic >= &H61 Then
                But.Width = Me.ButKey.Width * 6
                But.Text = "CapsLock"
            ElseIf ic >= &H41 And ic <= &H5A Then
                But.Text = ChrW(&H20 + ic)
            Else
                But.Text = ChrW(ic)
            End If
            AddHandler But.Click, AddressOf ButKey_Click
            But.Parent = Me.Flp
        Next
    End Sub
    Private Sub ButKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Static, so every button shares one CapsLock state for the dialog's life.
        Static bCapsLock As Boolean
        Dim But As Button
        But = sender
        Dim sKey As String
        sKey = But.Text
        If sKey = "CapsLock" Then
            bCapsLock = Not bCapsLock
            But.BackColor = IIf(bCapsLock, Color.Chocolate, Color.WhiteSmoke)
        Else
            If bCapsLock Then sKey = sKey.ToUpper
            RaiseEvent KeyActive(sKey)
        End If
    End Sub

End Class
