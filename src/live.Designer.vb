<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class live
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cid = New System.Windows.Forms.TextBox()
        Me.aid = New System.Windows.Forms.TextBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'cid
        '
        Me.cid.Location = New System.Drawing.Point(8, 8)
        Me.cid.Size = New System.Drawing.Size(100, 21)
        Me.cid.Visible = False
        Me.cid.Name = "cid"
        Me.cid.TabIndex = 0
        '
        'aid
        '
        Me.aid.Location = New System.Drawing.Point(112, 8)
        Me.aid.Size = New System.Drawing.Size(100, 21)
        Me.aid.Visible = False
        Me.aid.Name = "aid"
        Me.aid.TabIndex = 1
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Size = New System.Drawing.Size(640, 400)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.TabIndex = 2
        '
        'live
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.cid)
        Me.Controls.Add(Me.aid)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Name = "live"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "直播"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cid As System.Windows.Forms.TextBox
    Friend WithEvents aid As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
End Class
