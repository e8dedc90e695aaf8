''' <summary>
''' Keeps a list of launch entries (a name, a memo, an engine path and command-line options), lets
''' the user add, edit in place, sort and delete them, and starts the selected entry as a new
''' process. The constructor reads dlengine.ini into the engine list and dlaunch.ini into the
''' ListView, whose rows hold subitems 1 number, 2 name, 3 memo, 4 file name, 5 path and 6 options.
''' The save handler writes both files back in Shift_JIS. Detailed editing goes through the shared
''' frmEDI form, which this form creates, fills with the engine and IWAD lists and the selected row
''' index, and closes when it closes. Deleting a row or changing a cell sets the CHANGE flag, and
''' closing with the flag set offers to save first.
''' </summary>
Public Class frmLAUN

#Region "*** 定数定義 ***"
    ''' <summary>
    ''' Written as the second line of dlaunch.ini to label the fields; on load it is skipped because
    ''' it starts with "#" and is not the size tag.
    ''' </summary>
    Private Const strCOMM As String = "#NAME|MEMO|PATH|OPTION"
    ''' <summary>
    ''' Tag of the first saved line, which holds the form width and height and then the widths of
    ''' columns 1 to 6.
    ''' </summary>
    Private Const strSIZE As String = "#SIZE"
#End Region

#Region "*** 構造体定義 ***"
    ''' <summary>
    ''' Cell being edited in place: its row, its subitem index and its text before editing, so
    ''' Escape can restore it and LostFocus can tell whether anything changed.
    ''' </summary>
    Public Structure CLK_INF
        Dim intROW As Integer
        Dim intCOL As Integer
        Dim strTXT As String
    End Structure
#End Region

#Region "*** 変数定義 ***"
    Private strINI As String
    Private strENG As String
    ''' <summary>
    ''' Unsaved-changes flag read by FormClosing; btnSAV_Click clears it only after dlaunch.ini was
    ''' written.
    ''' </summary>
    Private bolCHG As Boolean
    Private typCLK As CLK_INF
    ''' <summary>
    ''' Engine paths and IWAD names, each kept free of blanks and repeats by the PATH and IWAD
    ''' setters.
    ''' </summary>
    Private colPAT As ArrayList
    Private colWAD As ArrayList
    ''' <summary>
    ''' Order used by the last sort, shared by all columns; the next column click uses the opposite
    ''' order.
    ''' </summary>
    Private srtWRK As System.Windows.Forms.SortOrder
    ''' <summary>
    ''' Matches Control.Focus so the focus call can be posted with BeginInvoke.
    ''' </summary>
    Private Delegate Function FocusDelegate() As Boolean
#End Region

#Region "*** コレクション操作 ***"
    Public WriteOnly Property IWAD() As String
        Set(ByVal Value As String)
            ' Keeps first-seen order, which is the order 編集画面 copies into frmEDI's IWAD box.
            If Value <> "" And colWAD.Contains(Value) = False Then colWAD.Add(Value)
        End Set
    End Property

    Public ReadOnly Property PAT() As ArrayList
        Get
            ' Returns the list itself, so callers that change it change what is saved to
            ' dlengine.ini.
            Return colPAT
        End Get
    End Property

    Public WriteOnly Property PATH() As String
        Set(ByVal Value As String)
            ' Blank and repeated engine paths are ignored, so reading both ini files yields each
            ' path once.
            If Value <> "" And colPAT.Contains(Value) = False Then colPAT.Add(Value)
        End Set
    End Property
#End Region

#Region "*** 状態 ***"
    Public Property CHANGE() As Boolean
        Get
            Return bolCHG
        End Get
        Set(ByVal value As Boolean)
            bolCHG = value
        End Set
    End Property
#End Region

#Region "*** 起動処理 ***"
    Private Sub frmLAUN_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'マイゲームフォーム削除
        frmEDI.Hide()
        ' frmEDI is created in New and closed here, and both shared form references are cleared
        ' afterwards.
        frmEDI.Close()
        frmEDI = Nothing
        frmFLG = Nothing

        'エンジンリスト削除
        colPAT = Nothing
        colWAD = Nothing
    End Sub

    Private Sub frmLAUN_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.CHANGE = False Then Exit Sub
        If MessageBox.Show("設定が変更されています。保存しますか？", "dlaunch", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub
        ' Runs the normal save, message boxes included; the form closes whether or not that save
        ' succeeds.
        btnSAV_Click(sender, e)
    End Sub

    Private Sub lstTTL_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstTTL.DragDrop
        Dim strDAT() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' An empty drop ends here before a row is added. btnADD appends and selects a new row, and
        ' 編集画面(False) loads the lists and that row's index into frmEDI without showing it, so the
        ' fields set below apply to the new row.
        If strDAT.Length - 1 < 0 Then Exit Sub

        '行追加
        btnADD_Click(sender, e)
        編集画面(False)

        'WAD読み込み
        Dim strFLE As String
        For Each strFLE In strDAT
            ' Mid is 1-based, so starting at Len - 3 gives the last four characters: for
            ' C:\maps\e1.wad, Len is 14, intLEN 11, and Mid returns ".wad".
            Dim intLEN As Integer = Len(strFLE) - 3
            Dim strEXT As String
            ' Declared inside the loop without an initializer, so it keeps its value across
            ' iterations and counts WAD and PK3 files over the whole drop; a fifth one matches no
            ' case and is ignored.
            Dim intPWD As Integer

            If intLEN > 0 Then
                strEXT = LCase(Mid(strFLE, intLEN))
                If strEXT = ".wad" OrElse strEXT = ".pk3" Then
                    intPWD += 1
                    Select Case intPWD
                        Case 1 : frmEDI.txtPWAD1.Text = strFLE : frmEDI.txtNAME.Text = GetFLE(frmEDI.txtPWAD1.Text)
                        Case 2 : frmEDI.txtPWAD2.Text = strFLE
                        Case 3 : frmEDI.txtPWAD3.Text = strFLE
                        Case 4 : frmEDI.txtPWAD4.Text = strFLE
                    End Select
                ElseIf strEXT = ".bex" Then
                    ' A later .bex, .deh or .exe file of the same kind replaces an earlier one.
                    frmEDI.txtBEX.Text = strFLE
                ElseIf strEXT = ".deh" Then
                    frmEDI.txtDEH.Text = strFLE
                ElseIf strEXT = ".exe" Then
                    frmEDI.cmbPATH.Text = strFLE
                End If
            End If
        Next

        'チェックボタンON
        frmEDI.btnOK_Click(sender, e)
    End Sub

    Private Sub lstTTL_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstTTL.DragEnter
        File_DragEnter(sender, e, True)
    End Sub

    ''' <summary>
    ''' Attached with AddHandler at the end of New rather than through Handles.
    ''' </summary>
    Private Sub lstTTL_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Dim htiCLK As ListViewHitTestInfo = lstTTL.HitTest(e.X, e.Y)
        ' A click on empty space below the rows yields no item.
        If htiCLK.Item Is Nothing OrElse htiCLK.SubItem Is Nothing Then Exit Sub

        ' Only NAME (2) and MEMO (3) are edited in place; a double-click on the other columns
        ' still starts the game.
        typCLK.intCOL = htiCLK.Item.SubItems.IndexOf(htiCLK.SubItem)
        If typCLK.intCOL <> 2 And typCLK.intCOL <> 3 Then Exit Sub
        ' The cell is captured before the text box appears; txtEDI_LostFocus writes back to
        ' exactly this row and column.
        typCLK.intROW = htiCLK.Item.Index
        typCLK.strTXT = htiCLK.SubItem.Text

        'エディットをセルに重ねる
        With htiCLK.SubItem.Bounds
            ' Subitem bounds are relative to the ListView, so the list's position on the form is
            ' added, plus 2 pixels.
            txtEDI.SetBounds(lstTTL.Left + .X + 2, lstTTL.Top + .Y + 2, .Width, .Height)
        End With
        txtEDI.Text = typCLK.strTXT
        txtEDI.Visible = True
        txtEDI.BringToFront()
        ' Focus is posted to run after this click handler returns instead of being set here.
        Me.BeginInvoke(New FocusDelegate(AddressOf txtEDI.Focus))
    End Sub

    Private Sub txtEDI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEDI.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Hiding the box first means the LostFocus that follows finds it hidden and writes
                ' nothing.
                txtEDI.Text = typCLK.strTXT
                txtEDI.Visible = False

            Case Keys.Enter
                ' Enter commits through the same path as losing focus; the box is then hidden, so
                ' the later real LostFocus does nothing.
                txtEDI_LostFocus(sender, New System.EventArgs)

        End Select
    End Sub

    Private Sub txtEDI_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEDI.LostFocus
        If txtEDI.Visible = False Then Exit Sub
        ' Only changed text marks the settings dirty; confirming unchanged text just closes the
        ' box.
        If txtEDI.Text <> typCLK.strTXT Then
            lstTTL.Items(typCLK.intROW).SubItems(typCLK.intCOL).Text = txtEDI.Text
            Me.CHANGE = True
        End If

        'エディット消去
        txtEDI.Visible = False
    End Sub

    Private Sub lstTTL_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstTTL.ColumnClick
        Dim srtSRT As System.Windows.Forms.SortOrder

        ' Flips on every click, whichever column: from the initial Ascending, the first click
        ' sorts descending, the next ascending.
        If srtWRK = SortOrder.Ascending Then
            srtSRT = SortOrder.Descending
        Else
            srtSRT = SortOrder.Ascending
        End If

        リストソート(e.Column, srtSRT)
    End Sub

    Private Sub リストソート(ByVal intSEL As Integer, ByVal srtSRT As System.Windows.Forms.SortOrder)
        ' Column 0 carries no text, and a one-row list has nothing to reorder.
        If intSEL = 0 Or lstTTL.Items.Count - 1 = 0 Then Exit Sub

        Dim intROW As Integer
        Dim intIDX As Integer
        Dim intCNT As Integer
        ' One string array per row: slots 1 onward copy the subitem texts, and slot 0, never
        ' written back, holds the sort key.
        Dim avtREC(lstTTL.Items.Count - 1)() As String
        Dim itmCMP As New ItemComparer(srtSRT)

        'ソート用に構築
        For intIDX = 0 To lstTTL.Items.Count - 1
            ReDim avtREC(intIDX)(lstTTL.Columns.Count - 1)
            For intCNT = 1 To lstTTL.Columns.Count - 1
                avtREC(intIDX)(intCNT) = lstTTL.Items(intIDX).SubItems(intCNT).Text
            Next
            If intSEL = 1 Then
                ' Zero-padding makes text order follow numeric order: 9 and 12 become 00009 and
                ' 00012, whereas "12" would sort before "9" as text.
                avtREC(intIDX)(0) = Format(Val(avtREC(intIDX)(intSEL)), "00000")
            Else
                avtREC(intIDX)(0) = avtREC(intIDX)(intSEL)
            End If
        Next

        'ソート実行
        Array.Sort(avtREC, itmCMP)
        srtWRK = srtSRT

        '再更新
        For intIDX = 0 To lstTTL.Items.Count - 1
            ' Texts are written back into the existing items by position, so the striped back
            ' colours stay put while contents move; the number column moves with its row and keeps
            ' its value.
            For intCNT = 1 To lstTTL.Columns.Count - 1
                lstTTL.Items(intIDX).SubItems(intCNT).Text = avtREC(intIDX)(intCNT)
            Next
        Next

        ' The selection would stay on the same position, not the same entry, so the selected row
        ' found is cleared.
        intROW = 選択行(False)
        If intROW <> -1 Then lstTTL.Items(intROW).Selected = False
    End Sub

    Private Sub lstTTL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTTL.DoubleClick
        btnOK_Click(sender, e)
    End Sub

    Private Sub lstTTL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstTTL.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                btnDEL_Click(sender, e)
        End Select
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim intROW As Integer = 選択行(True)
        If intROW = -1 Then Exit Sub
        Dim lviSEL As System.Windows.Forms.ListViewItem = lstTTL.Items(intROW)
        Dim strPAT As String = lviSEL.SubItems(5).Text
        ' Quotes are removed before the check, and the path is wrapped again so spaces survive;
        ' the options are appended unquoted.
        strPAT = Replace(strPAT, """", "")

        ' Dir returns an empty string when nothing exists at the path.
        If Dir(strPAT) = "" Or strPAT = "" Then
            MessageBox.Show("DOOMエンジンが見つかりません。", "dlaunch", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Shell starts the engine and returns at once without waiting for it to end.
            Shell("""" & strPAT & """ " & lviSEL.SubItems(6).Text, AppWinStyle.NormalFocus)
        End If
    End Sub

    Private Sub btnNG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNG.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rows from intSTT onward get white on even indexes and AliceBlue on odd ones; callers pass
    ''' the first index whose position may have changed.
    ''' </summary>
    Private Sub リスト色変更(Optional ByVal intSTT As Integer = 0)
        Dim intLOP As Integer
        Dim clrCOL As System.Drawing.Color

        For intLOP = intSTT To lstTTL.Items.Count - 1
            If intLOP Mod 2 = 0 Then
                clrCOL = Drawing.Color.White
            Else
                clrCOL = Drawing.Color.AliceBlue
            End If
            lstTTL.Items(intLOP).BackColor = clrCOL
        Next
    End Sub

    Private Sub btnADD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnADD.Click
        ' The new row goes at the end, numbered one past the current count, e.g. 4 when three rows
        ' exist.
        Dim intSIZ As Integer = lstTTL.Items.Count
        Dim lviSEL As New ListViewItem
        With lviSEL
            .SubItems.Add(CStr(intSIZ + 1))
            .SubItems.Add("New")
            .SubItems.Add("")
            .SubItems.Add("")
            .SubItems.Add("")
            .SubItems.Add("")
        End With

        lstTTL.BeginUpdate()
        lstTTL.Items.Insert(intSIZ, lviSEL)
        Call リスト色変更()

        lstTTL.EndUpdate()
        lstTTL.Items(intSIZ).EnsureVisible()
        lstTTL.Items(intSIZ).Selected = True
    End Sub

    Private Sub btnDEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDEL.Click
        Dim intROW As Integer = 選択行(True)
        If intROW = -1 Then Exit Sub

        'チェック
        If MessageBox.Show("選択行を削除しますか？", "dlaunch", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        '削除
        lstTTL.Items.RemoveAt(intROW)
        ' Rows below the removed one move up an index and swap parity, so recolouring starts at
        ' the removed index; column 1 numbers are not reassigned.
        Call リスト色変更(intROW)

        '状態
        CHANGE = True
    End Sub

    Private Sub btnSAV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSAV.Click
        Dim strDAT As String
        Dim intROW As Integer
        Dim lviSEL As System.Windows.Forms.ListViewItem

        'サイズ情報
        strDAT = strSIZE & "|" & CStr(Me.Width) & "|" & CStr(Me.Height) & "|" & _
                 CStr(lstTTL.Columns(1).Width) & "|" & _
                 CStr(lstTTL.Columns(2).Width) & "|" & _
                 CStr(lstTTL.Columns(3).Width) & "|" & _
                 CStr(lstTTL.Columns(4).Width) & "|" & _
                 CStr(lstTTL.Columns(5).Width) & "|" & _
                 CStr(lstTTL.Columns(6).Width) & vbCrLf
        ' Each row follows as name|memo|path|options| with a trailing separator, giving five
        ' fields on reload, above the four-field minimum. Number and file name are not saved;
        ' loading recomputes them.
        strDAT += strCOMM & vbCrLf

        'データ生成
        For intROW = 0 To lstTTL.Items.Count - 1
            lviSEL = lstTTL.Items(intROW)
            strDAT = strDAT & lviSEL.SubItems(2).Text & "|" & lviSEL.SubItems(3).Text & "|" & _
                     lviSEL.SubItems(5).Text & "|" & lviSEL.SubItems(6).Text & "|" & vbCrLf
        Next

        'ファイル書き込み
        If テキスト書込(strINI, strDAT, "Shift_JIS") = True Then
            'エンジンファイル
            strDAT = ""
            ' dlengine.ini is written only after dlaunch.ini was written successfully, and CHANGE
            ' is cleared whatever this second write returns.
            For Each objPAT As Object In colPAT
                strDAT = strDAT & objPAT & vbCrLf
            Next
            テキスト書込(strENG, strDAT, "Shift_JIS")

            'チェンジ状態
            MessageBox.Show("設定を保存しました。", "dlaunch", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CHANGE = False
        Else
            MessageBox.Show("保存に失敗しました。", "dlaunch", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Returns the lowest selected index or -1; bolCHK decides whether the no-selection message
    ''' appears.
    ''' </summary>
    Private Function 選択行(ByVal bolCHK As Boolean) As Integer
        Dim intROW As Integer

        'チェック
        For intROW = 0 To lstTTL.Items.Count - 1
            If lstTTL.Items(intROW).Selected = True Then Return intROW
        Next

        If bolCHK Then MessageBox.Show("一覧が選択されていません。", "dlaunch", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Return -1
    End Function

    Private Sub btnEDI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEDI.Click
        編集画面(True)
    End Sub

    Private Sub 編集画面(ByVal bolEDI As Boolean)
        ' With bolEDI False, as in drag-drop, nothing is shown and a missing selection passes
        ' silently.
        Dim intROW As Integer = 選択行(bolEDI)
        If intROW = -1 Then Exit Sub

        'データ領域設定
        Dim objPAT, objWAD As Object

        ' Both boxes are rebuilt on each call, so entries added to colPAT or colWAD since the last
        ' call appear.
        frmEDI.cmbPATH.Items.Clear()
        frmEDI.cmbIWAD.Items.Clear()

        For Each objPAT In colPAT
            frmEDI.cmbPATH.Items.Add(objPAT)
        Next
        For Each objWAD In colWAD
            frmEDI.cmbIWAD.Items.Add(objWAD)
        Next

        'フォームへのデータ受け渡し
        frmEDI.SEL_INDEX = intROW

        If bolEDI Then
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Show with an owner is modeless; the wait cursor covers only the call itself.
            frmEDI.Show(Me)
            Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

#End Region

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Dim 全件 As Integer
        Dim intLOP As Integer
        Dim lviLOP() As ListViewItem
        Dim strDAT As String = ""
        Dim strLIN() As String
        Dim strFLD() As String
        Dim strIWD() As String

        'エンジンリスト
        colPAT = New ArrayList
        colWAD = New ArrayList

        ' Both ini files are looked up beside the executable, not in the working directory.
        strパス = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        strENG = strパス + "\dlengine.ini"

        If テキスト読込(strENG, strDAT, "Shift_JIS") = True Then
            strLIN = Split(strDAT, vbCrLf)
            For intLOP = 0 To strLIN.Length - 1
                ' The empty string after a trailing CRLF is skipped by the PATH setter.
                PATH = strLIN(intLOP)
            Next
        End If

        strINI = strパス & "\dlaunch.ini"
        ' Without a readable dlaunch.ini (the first run) the list starts empty; saving creates it.
        If テキスト読込(strINI, strDAT, "Shift_JIS") = False Then strDAT = ""

        strLIN = Split(strDAT, vbCrLf)
        ' lviLOP starts with one empty slot and grows per entry; 全件 counts entries, so the array
        ' reaches the list only when at least one was read.
        ReDim lviLOP(0)
        ReDim strIWD(0)
        For intLOP = 0 To strLIN.Length - 1
            strFLD = Split(strLIN(intLOP), "|")

            ' Data lines do not start with "#" and split into at least four fields; other "#"
            ' lines are ignored except the size line.
            If Mid(strLIN(intLOP), 1, 1) <> "#" And strFLD.Length >= 4 Then
                '設定リストを格納
                全件 += 1
                ReDim Preserve lviLOP(全件 - 1)
                lviLOP(全件 - 1) = New ListViewItem
                With lviLOP(全件 - 1)
                    .SubItems.Add(CStr(全件))
                    .SubItems.Add(strFLD(0))
                    .SubItems.Add(strFLD(1))
                    ' Column 4 shows the file name taken from the path, column 5 the full path;
                    ' numbers restart at 1 in file order.
                    .SubItems.Add(GetFLE(strFLD(2)))
                    .SubItems.Add(strFLD(2))
                    .SubItems.Add(strFLD(3))
                End With
                ' Whatever GetOPT leaves in strIWD(0) goes to the IWAD list, and the entry's
                ' engine path to the engine list.
                GetOPT(strFLD(3), "-iwad", strIWD)
                IWAD = strIWD(0)
                PATH = strFLD(2)
            ElseIf strFLD(0) = strSIZE Then
                'サイズ情報を格納
                Me.Width = CInt(Val(strFLD(1)))
                Me.Height = CInt(Val(strFLD(2)))
                lstTTL.Columns(1).Width = CInt(Val(strFLD(3)))
                lstTTL.Columns(2).Width = CInt(Val(strFLD(4)))
                lstTTL.Columns(3).Width = CInt(Val(strFLD(5)))
                lstTTL.Columns(4).Width = CInt(Val(strFLD(6)))
                ' Columns 5 and 6 are sized only when the line has nine fields; with only four
                ' widths they keep their designer values.
                If UBound(strFLD) >= 8 Then
                    lstTTL.Columns(5).Width = CInt(Val(strFLD(7)))
                    lstTTL.Columns(6).Width = CInt(Val(strFLD(8)))
                End If
            End If
        Next

        'リスト設定
        lstTTL.BeginUpdate()
        lstTTL.Items.Clear()
        If 全件 >= 1 Then
            lstTTL.Items.AddRange(lviLOP)
            リスト色変更()
        End If
        srtWRK = SortOrder.Ascending
        lstTTL.EndUpdate()

        'フォームのインスタンス化
        frmEDI = New frmEDIT
        ' Both forms are created hidden and reused; 編集画面 refills frmEDI before each Show.
        frmFLG = New frmDMFLG
        frmEDI.Hide()
        frmFLG.Hide()

        AddHandler lstTTL.MouseClick, AddressOf lstTTL_MouseClick
    End Sub

    Private Sub btnENG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnENG.Click
        Dim objENG As Object

        ' The engine form's list is refilled from colPAT each time before it is shown.
        frmENG.lstENG.Items.Clear()

        For Each objENG In colPAT
            frmENG.lstENG.Items.Add(objENG)
        Next

        frmENG.Show(Me)
    End Sub

End Class
