<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmENG
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstENG = New System.Windows.Forms.ListBox
        Me.btnFILE = New System.Windows.Forms.Button
        Me.txtENG = New System.Windows.Forms.TextBox
        Me.btnDEL = New System.Windows.Forms.Button
        Me.btnREP = New System.Windows.Forms.Button
        Me.btnADD = New System.Windows.Forms.Button
        Me.btnEND = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstENG
        '
        Me.lstENG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstENG.FormattingEnabled = True
        Me.lstENG.ItemHeight = 12
        Me.lstENG.Location = New System.Drawing.Point(2, 3)
        Me.lstENG.Name = "lstENG"
        Me.lstENG.Size = New System.Drawing.Size(415, 196)
        Me.lstENG.TabIndex = 9
        '
        'btnFILE
        '
        Me.btnFILE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFILE.Location = New System.Drawing.Point(398, 205)
        Me.btnFILE.Name = "btnFILE"
        Me.btnFILE.Size = New System.Drawing.Size(19, 19)
        Me.btnFILE.TabIndex = 111
        Me.btnFILE.Tag = "txtENG"
        Me.btnFILE.Text = "..."
        Me.btnFILE.UseVisualStyleBackColor = True
        '
        'txtENG
        '
        Me.txtENG.AllowDrop = True
        Me.txtENG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtENG.Location = New System.Drawing.Point(2, 205)
        Me.txtENG.Name = "txtENG"
        Me.txtENG.Size = New System.Drawing.Size(391, 19)
        Me.txtENG.TabIndex = 110
        '
        'btnDEL
        '
        Me.btnDEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDEL.Location = New System.Drawing.Point(341, 230)
        Me.btnDEL.Name = "btnDEL"
        Me.btnDEL.Size = New System.Drawing.Size(76, 19)
        Me.btnDEL.TabIndex = 114
        Me.btnDEL.Text = "DELETE"
        Me.btnDEL.UseVisualStyleBackColor = True
        '
        'btnREP
        '
        Me.btnREP.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnREP.Location = New System.Drawing.Point(170, 230)
        Me.btnREP.Name = "btnREP"
        Me.btnREP.Size = New System.Drawing.Size(76, 19)
        Me.btnREP.TabIndex = 113
        Me.btnREP.Text = "REPLACE"
        Me.btnREP.UseVisualStyleBackColor = True
        '
        'btnADD
        '
        Me.btnADD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnADD.Location = New System.Drawing.Point(2, 230)
        Me.btnADD.Name = "btnADD"
        Me.btnADD.Size = New System.Drawing.Size(76, 19)
        Me.btnADD.TabIndex = 112
        Me.btnADD.Text = "ADD"
        Me.btnADD.UseVisualStyleBackColor = True
        '
        'btnEND
        '
        Me.btnEND.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEND.Location = New System.Drawing.Point(2, 274)
        Me.btnEND.Name = "btnEND"
        Me.btnEND.Size = New System.Drawing.Size(415, 20)
        Me.btnEND.TabIndex = 116
        Me.btnEND.Text = "CLOSE"
        Me.btnEND.UseVisualStyleBackColor = True
        '
        'frmENG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 306)
        Me.Controls.Add(Me.btnEND)
        Me.Controls.Add(Me.btnDEL)
        Me.Controls.Add(Me.btnREP)
        Me.Controls.Add(Me.btnADD)
        Me.Controls.Add(Me.btnFILE)
        Me.Controls.Add(Me.txtENG)
        Me.Controls.Add(Me.lstENG)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmENG"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Doom Engine"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstENG As System.Windows.Forms.ListBox
    Friend WithEvents btnFILE As System.Windows.Forms.Button
    Friend WithEvents txtENG As System.Windows.Forms.TextBox
    Friend WithEvents btnDEL As System.Windows.Forms.Button
    Friend WithEvents btnREP As System.Windows.Forms.Button
    Friend WithEvents btnADD As System.Windows.Forms.Button
    Friend WithEvents btnEND As System.Windows.Forms.Button
End Class
