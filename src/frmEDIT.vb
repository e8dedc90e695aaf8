' Edits one entry of the launcher's title list and builds its command-line option string. Setting
' SEL_INDEX runs INIT, which copies the list item's sub-items into the fields and splits its
' stored options into IWAD, up to four PWAD files, DEH, BEX and leftover text. The constructor
' builds a panel of extra options from dlaunch.txt. Each option is a checkbox tagged with its
' option text, plus an optional input and browse button, and every change there calls SET_OTHER to
' rebuild the leftover text. OK reassembles the options and writes them back to the same item, and
' closing only hides the form so it can be reused.
Imports System.Windows.Forms

Public Class frmEDIT

    ''' <summary>
    ''' Index into frmLAUN.lstTTL of the entry being edited; both INIT and btnOK_Click read and
    ''' write that item, so it must be set through SEL_INDEX first.
    ''' </summary>
    Private intSEL As Integer
    ''' <summary>
    ''' Leftover option text as it stood after INIT. SET_OTHER always rebuilds txtOTR from this base
    ''' plus the checked panel options, so text typed into txtOTR after INIT is replaced on the next
    ''' panel change.
    ''' </summary>
    Private strOTR As String
    ''' <summary>
    ''' Checkboxes of pnlOTR in panel order, refilled by each INIT; SET_OTHER walks this list to
    ''' decide which options to emit.
    ''' </summary>
    Private colCHK As ArrayList
    Private Delegate Function FocusDelegate() As Boolean
    ''' <summary>
    ''' Chooses the naming, size and anchoring that SetCTR gives a generated control.
    ''' </summary>
    Private Enum enmTYP
        CHECKBOX
        BUTTON
        LABEL
        OTHER
    End Enum

    ''' <summary>
    ''' Setting the index immediately reloads the form from that list item, so it is the entry point
    ''' before the form is shown.
    ''' </summary>
    Public WriteOnly Property SEL_INDEX() As Integer
        Set(ByVal value As Integer)
            intSEL = value
            INIT()
        End Set
    End Property

    ''' <summary>
    ''' Fills the form from the selected list item: sub-item 5 is the engine path, 6 the option
    ''' string, and 1 to 3 the number, name and memo. It then resets every panel control and
    ''' re-checks each panel option that GetOPT finds in the leftover text, filling the option's
    ''' input through SetProp.
    ''' </summary>
    Private Sub INIT()
        Dim lviWRK As ListViewItem
        Dim strOPT As String
        Dim strWRK() As String
        Dim ctrWRK() As Control
        Dim intCNT As Integer
        Dim ctrTRG As Control
        Dim strTYP As String
        Dim chkWRK As CheckBox
        Dim bolPATH As Boolean

        cmbIWAD.Text = ""
        txtPWAD1.Text = ""
        txtPWAD2.Text = ""
        txtPWAD3.Text = ""
        txtPWAD4.Text = ""

        'EDITモードの場合データを取得要
        lviWRK = frmLAUN.lstTTL.Items(intSEL)
        ' An empty stored path falls back to the first path choice. Otherwise the stored path is
        ' shown and bolPATH records it, which later keeps the IWAD from being defaulted. An empty
        ' path with an empty list also lands here.
        If lviWRK.SubItems(5).Text = "" And cmbPATH.Items.Count > 0 Then
            cmbPATH.SelectedIndex = 0
        Else
            cmbPATH.Text = lviWRK.SubItems(5).Text
            bolPATH = True
        End If
        strOPT = lviWRK.SubItems(6).Text
        txtNO.Text = lviWRK.SubItems(1).Text
        txtNAME.Text = lviWRK.SubItems(2).Text
        txtMEMO.Text = lviWRK.SubItems(3).Text
        lviWRK = Nothing

        ReDim strWRK(0)
        GetOPT(strOPT, "-iwad", strWRK)
        ' The first IWAD choice is used only when the options name none, the path did not come
        ' from the entry, and the list has items.
        If strWRK(0) = "" And bolPATH = False And cmbIWAD.Items.Count > 0 Then
            cmbIWAD.SelectedIndex = 0
        Else
            cmbIWAD.Text = strWRK(0)
        End If

        GetOPT(strOPT, "-file", strWRK)
        ' Only non-empty -file values count, and the first four fill the PWAD boxes in order; e.g.
        ' values a, empty, b put a in box 1 and b in box 2, and a fifth value is dropped.
        intCNT = 0
        For Each strTYP In strWRK
            If strTYP <> "" Then
                intCNT += 1
                Select Case intCNT
                    Case 1
                        txtPWAD1.Text = strTYP
                    Case 2
                        txtPWAD2.Text = strTYP
                    Case 3
                        txtPWAD3.Text = strTYP
                    Case 4
                        txtPWAD4.Text = strTYP
                    Case Else
                End Select
            End If
        Next

        GetOPT(strOPT, "-deh", strWRK)
        txtDEH.Text = strWRK(0)

        GetOPT(strOPT, "-bex", strWRK)
        txtBEX.Text = strWRK(0)

        ' Whatever strOPT holds after the four lookups becomes the leftover text and the base kept
        ' in strOTR.
        txtOTR.Text = Trim(strOPT)
        strOTR = txtOTR.Text

        '各コントロールをセットし直し
        ReDim strWRK(0)

        ' A fresh list is filled in panel order while controls are reset. Each checkbox is cleared
        ' before it is added, so SET_OTHER, fired by these resets, sees only unchecked boxes.
        colCHK = New ArrayList
        For Each ctrTRG In pnlOTR.Controls
            strTYP = LCase(TypeName(ctrTRG))
            If strTYP = "checkbox" Then
                DirectCast(ctrTRG, CheckBox).Checked = False
                colCHK.Add(ctrTRG)
            ElseIf strTYP = "textbox" Then
                ctrTRG.Text = ""
            ElseIf strTYP = "combobox" Then
                ' A range such as "5-1" builds an empty list, which has no index 0.
                If DirectCast(ctrTRG, ComboBox).Items.Count > 0 Then DirectCast(ctrTRG, ComboBox).SelectedIndex = 0
            End If
        Next

        'チェックボックスのチェック
        For Each chkWRK In colCHK
            ' The checkbox Tag holds the option text from dlaunch.txt. A match checks the box and
            ' passes the found values to the box's input control, which is named with the -1
            ' suffix.
            If GetOPT(strOTR, chkWRK.Tag, strWRK) Then
                chkWRK.Checked = True
                ctrWRK = pnlOTR.Controls.Find(chkWRK.Name & "-1", True)
                SetProp(ctrWRK, strWRK)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the option string in the fixed order -iwad, -file, -deh, -bex, then the leftover
    ''' text, quoting each path; e.g. IWAD a.wad and PWAD2 b.wad give -iwad "a.wad" -file "b.wad"
    ''' followed by txtOTR.
    ''' </summary>
    Public Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strOPT As String = ""
        Dim ctrTRG As Control

        '空白削除
        For Each ctrTRG In Me.Controls
            ' Trims the text of the form's direct child controls only; controls nested in
            ' containers such as pnlOTR are not visited.
            ctrTRG.Text = Trim(ctrTRG.Text)
        Next

        If cmbIWAD.Text <> "" Then
            strOPT &= "-iwad """ & cmbIWAD.Text & """ "
        End If
        If txtPWAD1.Text <> "" Or _
           txtPWAD2.Text <> "" Or _
           txtPWAD3.Text <> "" Or _
           txtPWAD4.Text <> "" Then

            strOPT &= "-file "
            If txtPWAD1.Text <> "" Then
                strOPT &= """" & txtPWAD1.Text & """ "
            End If
            If txtPWAD2.Text <> "" Then
                strOPT &= """" & txtPWAD2.Text & """ "
            End If
            If txtPWAD3.Text <> "" Then
                strOPT &= """" & txtPWAD3.Text & """ "
            End If
            If txtPWAD4.Text <> "" Then
                strOPT &= """" & txtPWAD4.Text & """ "
            End If

        End If
        If txtDEH.Text <> "" Then
            strOPT &= "-deh """ & txtDEH.Text & """ "
        End If
        If txtBEX.Text <> "" Then
            strOPT &= "-bex """ & txtBEX.Text & """ "
        End If
        If txtOTR.Text <> "" Then
            strOPT &= txtOTR.Text
        End If


        ' Hands the chosen IWAD and path back to the launcher form and flags that the list has
        ' changed.
        frmLAUN.IWAD = cmbIWAD.Text
        frmLAUN.PATH = cmbPATH.Text
        frmLAUN.CHANGE = True

        '最後にもとにセットリスト
        With frmLAUN.lstTTL.Items(intSEL)
            ' Val reads only a leading number, so "12a" is stored as 12 and "a" as 0.
            .SubItems(1).Text = Val(txtNO.Text)
            .SubItems(2).Text = txtNAME.Text
            .SubItems(3).Text = txtMEMO.Text
            ' Sub-item 4 is derived from the path by GetFLE, the same value btnDMFLG_Click passes
            ' to frmFLG as the engine.
            .SubItems(4).Text = GetFLE(cmbPATH.Text)
            .SubItems(5).Text = cmbPATH.Text
            .SubItems(6).Text = strOPT
        End With

        Me.Hide()

    End Sub

    ''' <summary>
    ''' Routes drops on the fixed file fields and on generated file and dir text boxes to the shared
    ''' File_DragDrop.
    ''' </summary>
    Private Sub txtFile_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtBEX.DragDrop, txtDEH.DragDrop, txtPWAD3.DragDrop, txtPWAD1.DragDrop, cmbPATH.DragDrop, _
                                                                                                                 cmbIWAD.DragDrop, txtPWAD4.DragDrop, txtPWAD2.DragDrop
        File_DragDrop(sender, e)
    End Sub

    Private Sub btnNG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNG.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Closing while visible is turned into a hide, so the single instance and its generated
    ''' controls survive. colCHK is dropped either way and rebuilt by the next INIT.
    ''' </summary>
    Private Sub frmEDIT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.Visible = True Then
            Me.Hide()
            e.Cancel = True
        End If
        colCHK = Nothing
    End Sub

    ''' <summary>
    ''' Reads dlaunch.txt as Shift_JIS from strパス and adds one panel row for each line that is not a
    ''' # comment and has at least two |-separated fields; if the file cannot be read, no rows are
    ''' added. STP tracks the next row top, and intCHK numbers every accepted line, so names skip
    ''' numbers used by headings; e.g. a heading then an option give LABEL1 and opt2.
    ''' </summary>
    Public Sub New()
        Dim strLIN As String
        Dim strITM As String
        Dim strARG As String
        Dim strFILE As String
        Dim strTXT() As String
        Dim strWRK() As String
        Dim intCHK As Integer
        Dim ctrADD As Control
        Dim bolBUTTON2 As Boolean
        Dim STP As Integer
        Dim STPCNT As Double
        Dim intLFT As Integer

        '必須のメソッド呼び出し
        Dim strTRG As String = ""
        Call Me.InitializeComponent()

        '読み込み
        strFILE = strパス & "\dlaunch.txt"
        If テキスト読込(strFILE, strTRG, "Shift_JIS") = False Then
            Exit Sub
        End If
        For Each strLIN In Split(strTRG, vbNewLine)

            strTXT = Split(strLIN, "|")
            If Mid(strLIN, 1, 1) = "#" Or strTXT.Length < 2 Then
                'コメントか配列が足りないなら無視
            Else
                'リスト追加
                intCHK += 1

                ' An empty second field makes a section heading. Otherwise the second field is the
                ' option text, and a missing third field counts as empty.
                If strTXT(1) = "" Then
                    'ラベル
                    STP += 6

                    ctrADD = New Label
                    ctrADD.Text = strTXT(0)
                    SetCTR(ctrADD, STP, 3, "LABEL" & intCHK, enmTYP.LABEL)
                    ' Headings get 6 pixels above and below their auto-sized height.
                    STP += (ctrADD.Height + 6)

                Else
                    'チェックボックス
                    strFILE = "opt" & intCHK

                    Dim ChkAdd As New CheckBox
                    ChkAdd.Text = strTXT(0)
                    ChkAdd.Tag = strTXT(1)
                    SetCTR(ChkAdd, STP - 2, 3, strFILE, enmTYP.CHECKBOX)
                    ' Toggling the box rebuilds the leftover text.
                    AddHandler ChkAdd.CheckedChanged, AddressOf SET_OTHER

                    ' SetCTR has already fixed the checkbox width at 160, so inputs start at 3 +
                    ' 160 + 13 = 176.
                    intLFT = ChkAdd.Left + ChkAdd.Width + 13

                    'その他
                    If strTXT.Length < 3 Then ReDim Preserve strTXT(2)
                    ' The third field picks the input. Empty means none; only x's gives a text box
                    ' whose MaxLength is the x count (xxx gives 3); a comma list or a low-high
                    ' range gives a drop-down; file, file2, dir or only y's give a text box with a
                    ' ... button. Type tests use the lowercased copy, but list items keep the
                    ' original case.
                    strARG = LCase(strTXT(2))
                    If strTXT(2) = "" Then
                    ElseIf Replace(strARG, "x", "") = "" Then
                        'テキストボックス
                        ctrADD = New TextBox
                        DirectCast(ctrADD, TextBox).MaxLength = Len(strARG)
                        SetCTR(ctrADD, STP, intLFT, strFILE, enmTYP.OTHER)
                        AddHandler DirectCast(ctrADD, TextBox).TextChanged, AddressOf SET_OTHER

                    ElseIf InStr(strARG, ",") > 0 Or InStr(strARG, "-") > 0 Then
                        ctrADD = New ComboBox
                        With DirectCast(ctrADD, ComboBox)
                            'ドロップダウンリスト
                            .DropDownStyle = ComboBoxStyle.DropDownList
                            If InStr(strARG, ",") > 0 Then
                                '小ルーチン
                                For Each strITM In Split(strTXT(2), ",")
                                    .Items.Add(strITM)
                                Next
                            Else
                                '範囲
                                strWRK = Split(strTXT(2), "-")
                                ' A range such as 1-4 adds the numbers 1, 2, 3 and 4. A field
                                ' holding both a comma and a dash is split on commas instead.
                                For STPCNT = Val(strWRK(0)) To Val(strWRK(1))
                                    .Items.Add(STPCNT)
                                Next
                            End If
                            If .Items.Count > 0 Then .SelectedIndex = 0
                            AddHandler .SelectedIndexChanged, AddressOf SET_OTHER
                        End With
                        SetCTR(ctrADD, STP, intLFT, strFILE, enmTYP.OTHER)

                    ElseIf strARG = "file" Or strARG = "file2" Or strARG = "dir" Or Replace(strARG, "y", "") = "" Then
                        'テキストボックスとボタン
                        ctrADD = New TextBox
                        ' Only file, file2 and dir boxes accept drops, and dir boxes use the
                        ' directory variant of DragEnter.
                        If Replace(strARG, "y", "") <> "" Then
                            'DragDrop
                            ctrADD.AllowDrop = True
                            If strARG = "dir" Then
                                AddHandler CType(ctrADD, TextBox).DragEnter, AddressOf txtDIR_DragEnter
                            Else
                                AddHandler CType(ctrADD, TextBox).DragEnter, AddressOf txtFile_DragEnter
                            End If
                            AddHandler CType(ctrADD, TextBox).DragDrop, AddressOf txtFile_DragDrop
                        End If
                        SetCTR(ctrADD, STP, intLFT, strFILE, enmTYP.OTHER)
                        AddHandler DirectCast(ctrADD, TextBox).TextChanged, AddressOf SET_OTHER

                        'ボタン
                        intLFT = ctrADD.Left + ctrADD.Width + 5
                        ' The button follows the 200-wide text box after a 5-pixel gap, e.g. at
                        ' 176 + 200 + 5 = 381.
                        ctrADD = New Button
                        Select Case strARG
                            Case "dir"
                                AddHandler CType(ctrADD, Button).Click, AddressOf btnDIR_Click
                            Case "file"
                                AddHandler CType(ctrADD, Button).Click, AddressOf btnFILE_Click
                            Case "file2"
                                AddHandler CType(ctrADD, Button).Click, AddressOf btnFILE2_Click
                            Case Else
                                ' The first all-y option opens frmFLG with DMFlag1 set, and every
                                ' later one opens it with the flag cleared.
                                If bolBUTTON2 = False Then
                                    AddHandler CType(ctrADD, Button).Click, AddressOf btnDMFLG1_Click
                                    bolBUTTON2 = True
                                Else
                                    AddHandler CType(ctrADD, Button).Click, AddressOf btnDMFLG2_Click
                                End If
                        End Select
                        SetCTR(ctrADD, STP, intLFT, strFILE, enmTYP.BUTTON)
                    End If

                    ' Each option row advances by the checkbox height plus 6, whatever input it
                    ' has.
                    STP += (ChkAdd.Height + 6)

                End If

            End If

        Next

        ' The list stays empty until INIT fills it, so SET_OTHER calls before then emit no
        ' options.
        colCHK = New ArrayList

    End Sub

    ''' <summary>
    ''' Places a generated control on pnlOTR and applies the naming that ties a row together:
    ''' checkbox optN, input optN-1, and button optN-2 whose Tag is optN-1. SET_OTHER, INIT and
    ''' btnDMFLG_Click find the parts of a row by these suffixes, so the suffixes must stay in step.
    ''' </summary>
    Private Sub SetCTR(ByVal ctrADD As Control, ByVal intTOP As Integer, ByVal intLEFT As Integer, ByVal strNAM As String, ByVal lngTYP As enmTYP)

        ctrADD.Top = intTOP
        ctrADD.Left = intLEFT

        'ラベル追加
        Select Case lngTYP

            Case enmTYP.CHECKBOX
                'チェックボックス
                ctrADD.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                ctrADD.Name = strNAM
                ctrADD.Width = 160

            Case enmTYP.BUTTON
                'ボタン
                ctrADD.Anchor = AnchorStyles.Top Or AnchorStyles.Right
                ctrADD.Width = 19
                ctrADD.Height = 19
                ctrADD.Text = "..."
                ctrADD.Tag = strNAM & "-1"
                ctrADD.Name = strNAM & "-2"

            Case enmTYP.LABEL
                'ラベル
                ctrADD.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                ctrADD.Name = strNAM
                ctrADD.Font = New Font(ctrADD.Font, FontStyle.Bold Or FontStyle.Underline)
                ctrADD.AutoSize = True

            Case enmTYP.OTHER
                'その他入力部品
                ctrADD.Width = 200
                ctrADD.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
                ctrADD.Name = strNAM & "-1"

        End Select

        pnlOTR.Controls.Add(ctrADD)

    End Sub

    ''' <summary>
    ''' Copies the first found value into a row's input. A text box takes it as text; a drop-down
    ''' selects the first item whose text matches and keeps its current selection when none does.
    ''' Nothing happens when no input control exists or the only value is empty.
    ''' </summary>
    Private Sub SetProp(ByVal ctrWRK() As Control, ByVal strWRK() As String)
        Dim intCNT As Integer
        Dim strTYP As String
        If ctrWRK.Length = 0 Then Exit Sub
        If strWRK.Length = 1 And strWRK(0) = "" Then Exit Sub

        strTYP = LCase(TypeName(ctrWRK(0)))
        If strTYP = "textbox" Then
            ctrWRK(0).Text = strWRK(0)
        ElseIf strTYP = "combobox" Then

            With DirectCast(ctrWRK(0), ComboBox)
                For intCNT = 0 To .Items.Count - 1
                    If .Items.Item(intCNT).ToString = strWRK(0) Then
                        .SelectedIndex = intCNT
                        Exit For
                    End If
                Next
            End With

        End If
    End Sub

    Private Sub txtFile_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtBEX.DragEnter, txtPWAD1.DragEnter, cmbPATH.DragEnter, _
                                                                                                                 cmbIWAD.DragEnter, txtPWAD4.DragEnter, txtPWAD3.DragEnter, _
                                                                                                                 txtPWAD2.DragEnter, txtDEH.DragEnter
        ' The flag is True for these file targets and False in txtDIR_DragEnter for directory
        ' targets.
        File_DragEnter(sender, e, True)
    End Sub

    Private Sub txtDIR_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        File_DragEnter(sender, e, False)
    End Sub

    ''' <summary>
    ''' Serves the designer's eight browse buttons and generated file buttons alike, passing this
    ''' form to the shared FILE_Click.
    ''' </summary>
    Private Sub btnFILE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFILE5.Click, btnFILE8.Click, btnFILE7.Click, _
                                                                                                  btnFILE1.Click, btnFILE3.Click, btnFILE6.Click, btnFILE4.Click, _
                                                                                                  btnFILE2.Click
        FILE_Click(Me, sender, e)
    End Sub

    Private Sub btnFILE2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FILE2_Click(Me, sender, e)
    End Sub

    Private Sub btnDIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DIR_Click(Me, sender, e)
    End Sub

    ''' <summary>
    ''' Opens frmFLG for an all-y option row. The button Tag optN-1 names the text box that receives
    ''' the result, and cutting its last two characters gives the checkbox optN. The engine passed
    ''' is GetFLE of the current path.
    ''' </summary>
    Private Sub btnDMFLG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ctrWRK() As Control
        Cursor.Current = Cursors.WaitCursor

        'やっつけだけど
        frmFLG.Engine = GetFLE(cmbPATH.Text)

        'その他パラメータ返す先
        ctrWRK = pnlOTR.Controls.Find(sender.tag, True)
        frmFLG.TXT_OTHER = ctrWRK(0)
        ctrWRK = pnlOTR.Controls.Find(Mid(sender.tag, 1, Len(sender.tag) - 2), True)
        frmFLG.CHK_OTHER = ctrWRK(0)

        'バカみたいに間が必要だよなぁ・・・
        frmFLG.Show(Me)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnDMFLG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmFLG.DMFlag1 = True
        btnDMFLG_Click(sender, e)
    End Sub


    Private Sub btnDMFLG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmFLG.DMFlag1 = False
        btnDMFLG_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Rebuilds the leftover text from strOTR plus, for each checked box in colCHK order, its tag
    ''' and input value. A box without an input adds its tag and a space. A box with an input adds
    ''' tag, space, value and space. E.g. tag -skill with drop-down value 3 adds -skill 3.
    ''' </summary>
    Private Sub SET_OTHER(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ctrWRK() As Control
        Dim strTAG As String = ""
        Dim strWRK As String = ""
        Dim ctrCHK As CheckBox

        For Each ctrCHK In colCHK
            If ctrCHK.Checked Then
                'タグを追加
                strTAG &= ctrCHK.Tag
                ctrWRK = pnlOTR.Controls.Find(ctrCHK.Name & "-1", True)
                If ctrWRK.Length = 0 Then
                    ' A checked box with no input emits just its tag.
                    strTAG &= " "
                Else
                    strWRK = ctrWRK(0).Text
                    ctrWRK = pnlOTR.Controls.Find(ctrCHK.Name & "-2", True)
                    ' Rows with a button have their value stripped of quotes and wrapped in one
                    ' pair, so a path with spaces stays a single argument.
                    If ctrWRK.Length > 0 Then
                        'DIR FILEタイプ
                        strWRK = """" & Replace(strWRK, """", "") & """"
                    End If
                    '内容が@なら結果はオプションをそのまま入れる
                    If ctrCHK.Tag = "@" Then
                        ' With tag @ the value follows it directly with no space, e.g. @ and x.txt
                        ' give @x.txt.
                        strTAG &= (strWRK & " ")
                    Else
                        strTAG &= (" " & strWRK & " ")
                    End If
                End If
            End If
        Next

        If Not txtOTR Is Nothing Then
            ' Trim drops the joining space when either part is empty.
            txtOTR.Text = Trim(strOTR & " " & strTAG)
        End If
    End Sub

End Class
