Imports System.Windows.Forms
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DlgKeybd
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DlgKeybd))
        Me.Flp = New System.Windows.Forms.FlowLayoutPanel()
        Me.ButKey = New System.Windows.Forms.Button()
        Me.Flp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Flp
        '
        Me.Flp.BackColor = System.Drawing.Color.Silver
        Me.Flp.Controls.Add(Me.ButKey)
        Me.Flp.Location = New System.Drawing.Point(0, 0)
        Me.Flp.Name = "Flp"
        Me.Flp.Size = New System.Drawing.Size(346, 155)
        Me.Flp.TabIndex = 0
        '
        'ButKey
        '
        Me.ButKey.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButKey.ForeColor = System.Drawing.Color.Black
        Me.ButKey.Location = New System.Drawing.Point(0, 0)
        Me.ButKey.Margin = New System.Windows.Forms.Padding(0)
        Me.ButKey.Name = "ButKey"
        Me.ButKey.Size = New System.Drawing.Size(18, 23)
        Me.ButKey.TabIndex = 0
        Me.ButKey.Text = "B"
        Me.ButKey.UseVisualStyleBackColor = False
        Me.ButKey.Visible = False
        '
        'DlgKeybd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(347, 154)
        Me.Controls.Add(Me.Flp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DlgKeybd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "科普计算机——键盘"
        Me.Flp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Flp As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ButKey As System.Windows.Forms.Button

End Class
