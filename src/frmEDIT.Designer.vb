<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEDIT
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
        Me.txtMEMO = New System.Windows.Forms.TextBox
        Me.txtNAME = New System.Windows.Forms.TextBox
        Me.txtNO = New System.Windows.Forms.TextBox
        Me.cmbPATH = New System.Windows.Forms.ComboBox
        Me.txtPWAD1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPWAD2 = New System.Windows.Forms.TextBox
        Me.txtPWAD3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDEH = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBEX = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbIWAD = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnNG = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txtPWAD4 = New System.Windows.Forms.TextBox
        Me.txtOTR = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnFILE1 = New System.Windows.Forms.Button
        Me.btnFILE3 = New System.Windows.Forms.Button
        Me.btnFILE2 = New System.Windows.Forms.Button
        Me.btnFILE4 = New System.Windows.Forms.Button
        Me.btnFILE5 = New System.Windows.Forms.Button
        Me.btnFILE6 = New System.Windows.Forms.Button
        Me.btnFILE7 = New System.Windows.Forms.Button
        Me.btnFILE8 = New System.Windows.Forms.Button
        Me.pnlOTR = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtMEMO
        '
        Me.txtMEMO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMEMO.Location = New System.Drawing.Point(55, 62)
        Me.txtMEMO.Name = "txtMEMO"
        Me.txtMEMO.Size = New System.Drawing.Size(420, 19)
        Me.txtMEMO.TabIndex = 0
        '
        'txtNAME
        '
        Me.txtNAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNAME.Location = New System.Drawing.Point(55, 37)
        Me.txtNAME.Name = "txtNAME"
        Me.txtNAME.Size = New System.Drawing.Size(420, 19)
        Me.txtNAME.TabIndex = 1
        '
        'txtNO
        '
        Me.txtNO.Location = New System.Drawing.Point(55, 12)
        Me.txtNO.Name = "txtNO"
        Me.txtNO.Size = New System.Drawing.Size(45, 19)
        Me.txtNO.TabIndex = 2
        '
        'cmbPATH
        '
        Me.cmbPATH.AllowDrop = True
        Me.cmbPATH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPATH.FormattingEnabled = True
        Me.cmbPATH.Location = New System.Drawing.Point(117, 87)
        Me.cmbPATH.Name = "cmbPATH"
        Me.cmbPATH.Size = New System.Drawing.Size(332, 20)
        Me.cmbPATH.TabIndex = 3
        '
        'txtPWAD1
        '
        Me.txtPWAD1.AllowDrop = True
        Me.txtPWAD1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPWAD1.Location = New System.Drawing.Point(117, 138)
        Me.txtPWAD1.Name = "txtPWAD1"
        Me.txtPWAD1.Size = New System.Drawing.Size(332, 19)
        Me.txtPWAD1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(68, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "IWAD"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "PWAD"
        '
        'txtPWAD2
        '
        Me.txtPWAD2.AllowDrop = True
        Me.txtPWAD2.Location = New System.Drawing.Point(117, 163)
        Me.txtPWAD2.Name = "txtPWAD2"
        Me.txtPWAD2.Size = New System.Drawing.Size(74, 19)
        Me.txtPWAD2.TabIndex = 8
        '
        'txtPWAD3
        '
        Me.txtPWAD3.AllowDrop = True
        Me.txtPWAD3.Location = New System.Drawing.Point(232, 163)
        Me.txtPWAD3.Name = "txtPWAD3"
        Me.txtPWAD3.Size = New System.Drawing.Size(74, 19)
        Me.txtPWAD3.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(68, 191)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 12)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "DEH"
        '
        'txtDEH
        '
        Me.txtDEH.AllowDrop = True
        Me.txtDEH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDEH.Location = New System.Drawing.Point(117, 188)
        Me.txtDEH.Name = "txtDEH"
        Me.txtDEH.Size = New System.Drawing.Size(332, 19)
        Me.txtDEH.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(68, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "BEX"
        '
        'txtBEX
        '
        Me.txtBEX.AllowDrop = True
        Me.txtBEX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBEX.Location = New System.Drawing.Point(117, 213)
        Me.txtBEX.Name = "txtBEX"
        Me.txtBEX.Size = New System.Drawing.Size(332, 19)
        Me.txtBEX.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "NAME"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 12)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "MEMO"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 12)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "No."
        '
        'cmbIWAD
        '
        Me.cmbIWAD.AllowDrop = True
        Me.cmbIWAD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbIWAD.FormattingEnabled = True
        Me.cmbIWAD.Location = New System.Drawing.Point(117, 113)
        Me.cmbIWAD.Name = "cmbIWAD"
        Me.cmbIWAD.Size = New System.Drawing.Size(332, 20)
        Me.cmbIWAD.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 116)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 12)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "OPTION"
        '
        'btnNG
        '
        Me.btnNG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNG.Location = New System.Drawing.Point(360, 436)
        Me.btnNG.Name = "btnNG"
        Me.btnNG.Size = New System.Drawing.Size(116, 20)
        Me.btnNG.TabIndex = 21
        Me.btnNG.Text = "CANCEL"
        Me.btnNG.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(14, 436)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(116, 20)
        Me.btnOK.TabIndex = 20
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtPWAD4
        '
        Me.txtPWAD4.AllowDrop = True
        Me.txtPWAD4.Location = New System.Drawing.Point(347, 163)
        Me.txtPWAD4.Name = "txtPWAD4"
        Me.txtPWAD4.Size = New System.Drawing.Size(74, 19)
        Me.txtPWAD4.TabIndex = 22
        '
        'txtOTR
        '
        Me.txtOTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOTR.Location = New System.Drawing.Point(117, 238)
        Me.txtOTR.Name = "txtOTR"
        Me.txtOTR.Size = New System.Drawing.Size(358, 19)
        Me.txtOTR.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(68, 241)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 12)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "OTHER"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(326, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(148, 11)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "ファイルやフォルダはDrag&Drop 可"
        Me.Label10.UseMnemonic = False
        '
        'btnFILE1
        '
        Me.btnFILE1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFILE1.Location = New System.Drawing.Point(455, 87)
        Me.btnFILE1.Name = "btnFILE1"
        Me.btnFILE1.Size = New System.Drawing.Size(19, 19)
        Me.btnFILE1.TabIndex = 93
        Me.btnFILE1.Tag = "cmbPATH"
        Me.btnFILE1.Text = "..."
        Me.btnFILE1.UseVisualStyleBackColor = True
        '
        'btnFILE3
        '
        Me.btnFILE3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFILE3.Location = New System.Drawing.Point(455, 138)
        Me.btnFILE3.Name = "btnFILE3"
        Me.btnFILE3.Size = New System.Drawing.Size(19, 19)
        Me.btnFILE3.TabIndex = 94
        Me.btnFILE3.Tag = "txtPWAD1"
        Me.btnFILE3.Text = "..."
        Me.btnFILE3.UseVisualStyleBackColor = True
        '
        'btnFILE2
        '
        Me.btnFILE2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFILE2.Location = New System.Drawing.Point(455, 112)
        Me.btnFILE2.Name = "btnFILE2"
        Me.btnFILE2.Size = New System.Drawing.Size(19, 19)
        Me.btnFILE2.TabIndex = 95
        Me.btnFILE2.Tag = "cmbIWAD"
        Me.btnFILE2.Text = "..."
        Me.btnFILE2.UseVisualStyleBackColor = True
        '
        'btnFILE4
        '
        Me.btnFILE4.Location = New System.Drawing.Point(197, 163)
        Me.btnFILE4.Name = "btnFILE4"
        Me.btnFILE4.Size = New System.Drawing.Size(19, 19)
        Me.btnFILE4.TabIndex = 96
        Me.btnFILE4.Tag = "txtPWAD2"
        Me.btnFILE4.Text = "..."
        Me.btnFILE4.UseVisualStyleBackColor = True
        '
        'btnFILE5
        '
        Me.btnFILE5.Location = New System.Drawing.Point(312, 163)
        Me.btnFILE5.Name = "btnFILE5"
        Me.btnFILE5.Size = New System.Drawing.Size(19, 19)
        Me.btnFILE5.TabIndex = 97
        Me.btnFILE5.Tag = "txtPWAD3"
        Me.btnFILE5.Text = "..."
        Me.btnFILE5.UseVisualStyleBackColor = True
        '
        'btnFILE6
        '
        Me.btnFILE6.Location = New System.Drawing.Point(427, 163)
        Me.btnFILE6.Name = "btnFILE6"
        Me.btnFILE6.Size = New System.Drawing.Size(19, 19)
        Me.btnFILE6.TabIndex = 98
        Me.btnFILE6.Tag = "txtPWAD4"
        Me.btnFILE6.Text = "..."
        Me.btnFILE6.UseVisualStyleBackColor = True
        '
        'btnFILE7
        '
        Me.btnFILE7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFILE7.Location = New System.Drawing.Point(455, 188)
        Me.btnFILE7.Name = "btnFILE7"
        Me.btnFILE7.Size = New System.Drawing.Size(19, 19)
        Me.btnFILE7.TabIndex = 99
        Me.btnFILE7.Tag = "txtDEH"
        Me.btnFILE7.Text = "..."
        Me.btnFILE7.UseVisualStyleBackColor = True
        '
        'btnFILE8
        '
        Me.btnFILE8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFILE8.Location = New System.Drawing.Point(455, 213)
        Me.btnFILE8.Name = "btnFILE8"
        Me.btnFILE8.Size = New System.Drawing.Size(19, 19)
        Me.btnFILE8.TabIndex = 100
        Me.btnFILE8.Tag = "txtBEX"
        Me.btnFILE8.Text = "..."
        Me.btnFILE8.UseVisualStyleBackColor = True
        '
        'pnlOTR
        '
        Me.pnlOTR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOTR.AutoScroll = True
        Me.pnlOTR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlOTR.Location = New System.Drawing.Point(70, 263)
        Me.pnlOTR.Name = "pnlOTR"
        Me.pnlOTR.Size = New System.Drawing.Size(405, 167)
        Me.pnlOTR.TabIndex = 102
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 90)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 12)
        Me.Label11.TabIndex = 104
        Me.Label11.Text = "DoomEngine"
        '
        'frmEDIT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 465)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.pnlOTR)
        Me.Controls.Add(Me.btnFILE8)
        Me.Controls.Add(Me.btnFILE7)
        Me.Controls.Add(Me.btnFILE6)
        Me.Controls.Add(Me.btnFILE5)
        Me.Controls.Add(Me.btnFILE4)
        Me.Controls.Add(Me.btnFILE2)
        Me.Controls.Add(Me.btnFILE3)
        Me.Controls.Add(Me.btnFILE1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtOTR)
        Me.Controls.Add(Me.txtPWAD4)
        Me.Controls.Add(Me.btnNG)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbIWAD)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBEX)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDEH)
        Me.Controls.Add(Me.txtPWAD3)
        Me.Controls.Add(Me.txtPWAD2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPWAD1)
        Me.Controls.Add(Me.cmbPATH)
        Me.Controls.Add(Me.txtNO)
        Me.Controls.Add(Me.txtNAME)
        Me.Controls.Add(Me.txtMEMO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmEDIT"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EDIT"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMEMO As System.Windows.Forms.TextBox
    Friend WithEvents txtNAME As System.Windows.Forms.TextBox
    Friend WithEvents txtNO As System.Windows.Forms.TextBox
    Friend WithEvents cmbPATH As System.Windows.Forms.ComboBox
    Friend WithEvents txtPWAD1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPWAD2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPWAD3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDEH As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBEX As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbIWAD As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnNG As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtPWAD4 As System.Windows.Forms.TextBox
    Friend WithEvents txtOTR As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnFILE1 As System.Windows.Forms.Button
    Friend WithEvents btnFILE3 As System.Windows.Forms.Button
    Friend WithEvents btnFILE2 As System.Windows.Forms.Button
    Friend WithEvents btnFILE4 As System.Windows.Forms.Button
    Friend WithEvents btnFILE5 As System.Windows.Forms.Button
    Friend WithEvents btnFILE6 As System.Windows.Forms.Button
    Friend WithEvents btnFILE7 As System.Windows.Forms.Button
    Friend WithEvents btnFILE8 As System.Windows.Forms.Button
    Friend WithEvents pnlOTR As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
