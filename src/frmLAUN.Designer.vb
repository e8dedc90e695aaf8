<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLAUN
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLAUN))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnNG = New System.Windows.Forms.Button
        Me.lstTTL = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.btnADD = New System.Windows.Forms.Button
        Me.btnDEL = New System.Windows.Forms.Button
        Me.btnSAV = New System.Windows.Forms.Button
        Me.btnEDI = New System.Windows.Forms.Button
        Me.txtEDI = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnENG = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(12, 251)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(116, 20)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Dooooom!"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnNG
        '
        Me.btnNG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNG.Location = New System.Drawing.Point(320, 251)
        Me.btnNG.Name = "btnNG"
        Me.btnNG.Size = New System.Drawing.Size(116, 20)
        Me.btnNG.TabIndex = 2
        Me.btnNG.Text = "Close"
        Me.btnNG.UseVisualStyleBackColor = True
        '
        'lstTTL
        '
        Me.lstTTL.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lstTTL.AllowDrop = True
        Me.lstTTL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTTL.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lstTTL.FullRowSelect = True
        Me.lstTTL.HideSelection = False
        Me.lstTTL.LabelEdit = True
        Me.lstTTL.Location = New System.Drawing.Point(12, 38)
        Me.lstTTL.MultiSelect = False
        Me.lstTTL.Name = "lstTTL"
        Me.lstTTL.Size = New System.Drawing.Size(424, 196)
        Me.lstTTL.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstTTL.TabIndex = 3
        Me.lstTTL.UseCompatibleStateImageBehavior = False
        Me.lstTTL.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Sort"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "No."
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 34
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "NAME"
        Me.ColumnHeader3.Width = 155
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "MEMO"
        Me.ColumnHeader4.Width = 145
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Engine"
        Me.ColumnHeader5.Width = 83
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "PATH"
        Me.ColumnHeader6.Width = 100
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Option"
        Me.ColumnHeader7.Width = 100
        '
        'btnADD
        '
        Me.btnADD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnADD.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnADD.Location = New System.Drawing.Point(218, 12)
        Me.btnADD.Name = "btnADD"
        Me.btnADD.Size = New System.Drawing.Size(50, 20)
        Me.btnADD.TabIndex = 4
        Me.btnADD.Text = "ADD"
        Me.btnADD.UseVisualStyleBackColor = True
        '
        'btnDEL
        '
        Me.btnDEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDEL.Location = New System.Drawing.Point(274, 12)
        Me.btnDEL.Name = "btnDEL"
        Me.btnDEL.Size = New System.Drawing.Size(50, 20)
        Me.btnDEL.TabIndex = 5
        Me.btnDEL.Text = "DEL"
        Me.btnDEL.UseVisualStyleBackColor = True
        '
        'btnSAV
        '
        Me.btnSAV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSAV.Location = New System.Drawing.Point(386, 12)
        Me.btnSAV.Name = "btnSAV"
        Me.btnSAV.Size = New System.Drawing.Size(50, 20)
        Me.btnSAV.TabIndex = 6
        Me.btnSAV.Text = "SAVE"
        Me.btnSAV.UseVisualStyleBackColor = True
        '
        'btnEDI
        '
        Me.btnEDI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEDI.Location = New System.Drawing.Point(330, 12)
        Me.btnEDI.Name = "btnEDI"
        Me.btnEDI.Size = New System.Drawing.Size(50, 20)
        Me.btnEDI.TabIndex = 7
        Me.btnEDI.Text = "EDIT"
        Me.btnEDI.UseVisualStyleBackColor = True
        '
        'txtEDI
        '
        Me.txtEDI.Location = New System.Drawing.Point(12, 12)
        Me.txtEDI.Name = "txtEDI"
        Me.txtEDI.Size = New System.Drawing.Size(50, 19)
        Me.txtEDI.TabIndex = 8
        Me.txtEDI.Visible = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(290, 237)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(146, 11)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "一覧へのWAD の Drag&Drop 可"
        Me.Label10.UseMnemonic = False
        '
        'btnENG
        '
        Me.btnENG.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnENG.Location = New System.Drawing.Point(12, 13)
        Me.btnENG.Name = "btnENG"
        Me.btnENG.Size = New System.Drawing.Size(20, 19)
        Me.btnENG.TabIndex = 104
        Me.btnENG.Tag = ""
        Me.btnENG.Text = "V"
        Me.btnENG.UseVisualStyleBackColor = True
        '
        'frmLAUN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 281)
        Me.Controls.Add(Me.btnENG)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtEDI)
        Me.Controls.Add(Me.btnEDI)
        Me.Controls.Add(Me.btnSAV)
        Me.Controls.Add(Me.btnDEL)
        Me.Controls.Add(Me.btnADD)
        Me.Controls.Add(Me.lstTTL)
        Me.Controls.Add(Me.btnNG)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLAUN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DOOM Launcher  ver1.12"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnNG As System.Windows.Forms.Button
    Friend WithEvents lstTTL As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnADD As System.Windows.Forms.Button
    Friend WithEvents btnDEL As System.Windows.Forms.Button
    Friend WithEvents btnSAV As System.Windows.Forms.Button
    Friend WithEvents btnEDI As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtEDI As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnENG As System.Windows.Forms.Button

End Class
