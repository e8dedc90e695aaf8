''' <summary>
''' Maintains a list of DOOM engine paths in lstENG, taken from txtENG. Add appends the text,
''' replace swaps it in for the selected entry, and delete removes the selected entry. Each change
''' sets frmLAUN.CHANGE and removes the affected old path from frmLAUN.PAT. Replace also rewrites
''' matching rows in frmLAUN.lstTTL. On closing, the list is copied into frmEDI.cmbPATH. Drag-drop
''' and the file button hand off to shared helpers.
''' </summary>
Public Class frmENG

    Private Sub txtFile_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtENG.DragDrop
        File_DragDrop(sender, e)
    End Sub

    Private Sub txtFile_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles txtENG.DragEnter
        File_DragEnter(sender, e, True)
    End Sub

    Private Sub btnFILE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFILE.Click
        FILE_Click(Me, sender, e)
    End Sub

    Private Sub btnADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADD.Click
        ' Item count is never negative, so adding fails only when txtENG is empty; the new path
        ' goes to the end of the list.
        If CHECK(Me.lstENG.Items.Count, False) = False Then

        Else
            ADD_ENG(Me.lstENG.Items.Count)
            frmLAUN.CHANGE = True
        End If
    End Sub

    Private Sub btnREP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnREP.Click
        If CHECK(Me.lstENG.SelectedIndex, False) = False Then

        Else
            Dim strTMP As String = Me.lstENG.Items(Me.lstENG.SelectedIndex)
            Dim lviITEM As ListViewItem
            For intCNT As Integer = 0 To frmLAUN.lstTTL.Items.Count - 1
                lviITEM = frmLAUN.lstTTL.Items(intCNT)
                ' Rows in the launcher list whose sixth column holds the old path get the new path
                ' there, and GetFLE of the new text in the fifth column.
                If lviITEM.SubItems(5).Text = strTMP Then
                    lviITEM.SubItems(4).Text = GetFLE(txtENG.Text)
                    lviITEM.SubItems(5).Text = txtENG.Text
                End If
                If frmLAUN.PAT.Contains(strTMP) = True Then
                    frmLAUN.PAT.Remove(strTMP)
                End If
            Next
            ' The new path is inserted at the selected row, and only then is the old row, now one
            ' below, removed; the index is kept because not every ListBox moves its selection.
            Dim intIDX As Integer = Me.lstENG.SelectedIndex
            ADD_ENG(intIDX)
            DEL_ENG(intIDX + 1)
            frmLAUN.CHANGE = True
        End If
    End Sub

    Private Sub btnDEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDEL.Click
        ' Passing True lets deletion go ahead even when txtENG is empty, because the bolDEL case
        ' in CHECK skips the text test.
        If CHECK(Me.lstENG.SelectedIndex, True) = False Then

        Else
            DEL_ENG(Me.lstENG.SelectedIndex)
            frmLAUN.CHANGE = True
        End If
    End Sub

    Private Sub ADD_ENG(ByVal intROW As Integer)
        ' The text is recorded in frmLAUN.PATH before it is inserted, and the box is cleared
        ' afterwards.
        frmLAUN.PATH = Me.txtENG.Text
        Me.lstENG.Items.Insert(intROW, Me.txtENG.Text)

        txtENG.Text = ""
    End Sub

    Private Sub DEL_ENG(ByVal intROW As Integer)
        ' The old path is read from the row before RemoveAt, so it is dropped from PAT while still
        ' reachable.
        If frmLAUN.PAT.Contains(Me.lstENG.Items(intROW)) = True Then
            frmLAUN.PAT.Remove(Me.lstENG.Items(intROW))
        End If
        Me.lstENG.Items.RemoveAt(intROW)
    End Sub

    Private Function CHECK(ByVal lngROW As Long, ByVal bolDEL As Boolean) As Boolean
        Dim strMSG As String = ""
        ' Only the first true case applies. With no selection (index -1), the selection message
        ' shows even on delete; otherwise delete skips the empty-text message.
        Select Case True
            Case lngROW < 0
                strMSG = "一覧を選択をして下さい。"
            Case bolDEL
            Case Me.txtENG.Text = ""
                strMSG = "DOOMエンジンのパスを入力して下さい。"
        End Select

        If strMSG = "" Then
            Return True
        Else
            MessageBox.Show(Me, strMSG, "dlaunch", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
    End Function

    Private Sub btnEND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEND.Click
        Me.Close()
    End Sub

    Private Sub frmENG_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The combo box is cleared and refilled, so it matches the list exactly, in the same
        ' order.
        modDL.frmEDI.cmbPATH.Items.Clear()
        For Each objENG As Object In lstENG.Items
            modDL.frmEDI.cmbPATH.Items.Add(objENG)
        Next

    End Sub
End Class
