''' <summary>
''' One test a job, through the forms as the program joins them.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ' Row 1 starts the stand-in engine; row 2 names an engine that is not there.
    Private Const strINI As String = "#SIZE|600|350|40|120|110|70|90|95" & vbCrLf & "#NAME|MEMO|PATH|OPTION" & vbCrLf &
        "Doom II|memo one|%STUB%|-fast -deh ""x.deh"" -file ""my map.wad"" ""b.wad"" -iwad ""doom2.wad"" -bex ""y.bex"" -skill 4 +dmflags ""4100""|" & vbCrLf &
        "Alpha|memo two|C:\Games\prboom.exe|-iwad ""doom.wad""|" & vbCrLf

    ''' <summary>
    ''' xUnit makes a new JobTests instance for each test and disposes it afterwards, so Restore
    ''' runs after every test. It writes back each data file that Swap or Start changed and removes
    ''' dlengine.ini, so no test sees another test's files.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Restore()
    End Sub

    <Fact>
    Public Sub ListLoadsFromIni()
        ' Every test body goes through Run so it executes on the one STA thread that owns the
        ' forms' default instances. An exception inside the body is rethrown on the test thread
        ' with its stack kept.
        Run(Sub()
                Dim frm = Start(strINI)
                Assert.Equal(2, frm.lstTTL.Items.Count)
                ' The Engine column is expected to be PATH's file name without folder or
                ' extension, as GetFLE computes it: ".../stubs/zdoom.sh" gives "zdoom".
                Assert.Equal({"1", "Doom II", "memo one", "zdoom", Stub, "-fast -deh ""x.deh"" -file ""my map.wad"" ""b.wad"" -iwad ""doom2.wad"" -bex ""y.bex"" -skill 4 +dmflags ""4100"""}, Row(frm, 0))
                Assert.Equal({"2", "Alpha", "memo two", "prboom", "C:\Games\prboom.exe", "-iwad ""doom.wad"""}, Row(frm, 1))
                ' Sizes returns width, height, then six column widths, in the same order as the
                ' eight numbers on the #SIZE line.
                Assert.Equal({600, 350, 40, 120, 110, 70, 90, 95}, Sizes(frm))

                ' Without "|90|95" the #SIZE line holds only six numbers, and the last two widths
                ' are expected to fall back to 100.
                frm = Start(Replace(strINI, "|90|95", ""))
                Assert.Equal({600, 350, 40, 120, 110, 70, 100, 100}, Sizes(frm))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddAppendsNewRow()
        Run(Sub()
                Dim frm = Start(strINI)
                ' The new row is expected to take the next No., "3", and the name "New", and to be
                ' left selected.
                frm.btnADD.PerformClick()
                Assert.Equal({"3", "New", "", "", "", ""}, Row(frm, 2))
                Assert.True(frm.lstTTL.Items(2).Selected)

                ' On the first run there is no dlaunch.ini; a new row still opens in the editor.
                Swap("dlaunch.ini", Nothing)
                frm = Start(Nothing)
                frm.btnADD.PerformClick()
                ' Editing right after adding checks that the new row reaches the shared editor
                ' modDL.frmEDI even when no list file was read.
                frm.btnEDI.PerformClick()
                Assert.Equal("New", modDL.frmEDI.txtNAME.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAsksFirst()
        Run(Sub()
                Dim frm = Start(strINI)
                frm.lstTTL.Items(0).Selected = True
                ' Answer starts its timer before the key press, so the modal box is found and
                ' answered "No" while the press is still blocked inside it. It returns the box's
                ' prompt, which is the same prompt btnDEL raises below.
                Assert.Equal("選択行を削除しますか？", Answer("No", Sub() Raise(frm.lstTTL, "OnKeyDown", New KeyEventArgs(Keys.Delete))))
                Assert.Equal(2, frm.lstTTL.Items.Count)
                ' Answering No must keep both rows and leave CHANGE False.
                Assert.False(frm.CHANGE)

                Answer("Yes", Sub() frm.btnDEL.PerformClick())
                Assert.Equal(1, frm.lstTTL.Items.Count)
                Assert.Equal("Alpha", Row(frm, 0)(1))
                Assert.True(frm.CHANGE)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditSplitsOptionsAndOkBuildsThemInOrder()
        Run(Sub()
                Dim frm = Start(strINI)
                frm.lstTTL.Items(0).Selected = True
                frm.btnEDI.PerformClick()
                With modDL.frmEDI
                    Assert.True(.Visible)
                    ' OPTION is expected to be split by key: -iwad into IWAD, and the -file values
                    ' into PWAD1 to PWAD4 in order, with unused boxes empty. -deh and -bex go to
                    ' their own boxes, and the words left over keep their order in txtOTR: "-fast
                    ' -skill 4 +dmflags "4100"".
                    Assert.Equal({"1", "Doom II", "memo one", Stub, "doom2.wad", "my map.wad", "b.wad", "", "", "x.deh", "y.bex", "-fast -skill 4 +dmflags ""4100"""},
                                 {.txtNO.Text, .txtNAME.Text, .txtMEMO.Text, .cmbPATH.Text, .cmbIWAD.Text, .txtPWAD1.Text, .txtPWAD2.Text, .txtPWAD3.Text, .txtPWAD4.Text, .txtDEH.Text, .txtBEX.Text, .txtOTR.Text})
                    .txtMEMO.Text = "edited"
                    ' OK is expected to hide the editor and write the fields back to the selected
                    ' row.
                    .btnOK.PerformClick()
                    Assert.False(.Visible)
                End With
                ' The option string is expected to be rebuilt in a fixed order (-iwad, -file,
                ' -deh, -bex, then the others), whatever order the ini row had.
                Assert.Equal({"1", "Doom II", "edited", "zdoom", Stub, "-iwad ""doom2.wad"" -file ""my map.wad"" ""b.wad"" -deh ""x.deh"" -bex ""y.bex"" -fast -skill 4 +dmflags ""4100"""}, Row(frm, 0))
                Assert.True(frm.CHANGE)
            End Sub)
    End Sub

    <Fact>
    Public Sub OptionPanelRebuildsOtherAndIsTickedAgain()
        Run(Sub()
                Dim frm = Start(strINI)
                Dim ctlINP As Control = Nothing
                frm.lstTTL.Items(1).Selected = True
                frm.btnEDI.PerformClick()
                ' Panel finds the checkbox whose Tag is the option, and its input control, named
                ' after the box plus "-1".
                Dim chkTIM = Panel(modDL.frmEDI.pnlOTR, "-timer", ctlINP)
                Assert.False(chkTIM.Checked)
                chkTIM.Checked = True
                ctlINP.Text = "20"
                ' Ticking the box and typing a value are expected to rewrite txtOTR at once.
                Assert.Equal("-timer 20", modDL.frmEDI.txtOTR.Text)
                modDL.frmEDI.btnOK.PerformClick()
                Assert.Equal("-iwad ""doom.wad"" -timer 20", Row(frm, 1)(5))

                ' Row 1 is still selected, so reopening shows whether the saved "-timer 20" ticks
                ' the box and fills its input again.
                frm.btnEDI.PerformClick()
                chkTIM = Panel(modDL.frmEDI.pnlOTR, "-timer", ctlINP)
                Assert.True(chkTIM.Checked)
                Assert.Equal("20", ctlINP.Text)

                ' A range that runs down lists nothing, and a line may end after its option.
                Swap("dlaunch.txt", "Skill|-skill|5-1" & vbCrLf & "Fast|-fast" & vbCrLf)
                ' The new window reads the swapped dlaunch.txt, so row 0's "-fast" must still be
                ' found and ticked from a line with no third field.
                frm = Start(strINI)
                frm.lstTTL.Items(0).Selected = True
                frm.btnEDI.PerformClick()
                Assert.True(Panel(modDL.frmEDI.pnlOTR, "-fast", ctlINP).Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub FlagsDialogTicksTheEngineFlagsAndWritesTheSum()
        Run(Sub()
                Dim frm = Start(strINI)
                Dim ctlINP As Control = Nothing
                frm.lstTTL.Items(0).Selected = True
                frm.btnEDI.PerformClick()
                Dim chkFLG = Panel(modDL.frmEDI.pnlOTR, "+dmflags", ctlINP)
                ' The button beside the option checkbox is named with "-2" and is expected to show
                ' the shared flags dialog modDL.frmFLG.
                DirectCast(modDL.frmEDI.pnlOTR.Controls(chkFLG.Name & "-2"), Button).PerformClick()
                Assert.True(modDL.frmFLG.Visible)

                ' Boxes ticked, by heading; the same flags of another engine stay clear.
                Dim strHED As String = ""
                Dim colTCK As New List(Of String)
                Dim chkONE As CheckBox = Nothing
                ' Each heading Label comes before its checkboxes, and each box holds its bit value
                ' in Tag, so strHED carries the latest heading down to every box below it.
                For Each ctl As Control In modDL.frmFLG.pnlOTR.Controls
                    If TypeOf ctl Is Label Then strHED = ctl.Text
                    If TypeOf ctl Is CheckBox Then
                        If DirectCast(ctl, CheckBox).Checked Then colTCK.Add(strHED & ":" & ctl.Tag)
                        If strHED = "zdoom dmflag1" AndAlso ctl.Tag = "1" Then chkONE = ctl
                    End If
                Next
                ' 4100 = 4096 + 4, so exactly the zdoom dmflag1 boxes for 4 and 4096 are expected
                ' ticked.
                Assert.Equal({"zdoom dmflag1:4", "zdoom dmflag1:4096"}, colTCK)

                ' Adding bit 1 gives 4 + 4096 + 1 = 4101. This sum must reach the input, tick the
                ' option box and appear in txtOTR.
                chkONE.Checked = True
                modDL.frmFLG.btnOK.PerformClick()
                Assert.Equal("4101", ctlINP.Text)
                Assert.True(chkFLG.Checked)
                Assert.Equal("-fast -skill 4 +dmflags ""4101""", modDL.frmEDI.txtOTR.Text)

                ' Closing the open dialog only hides it; it opens again with the new value.
                DirectCast(modDL.frmEDI.pnlOTR.Controls(chkFLG.Name & "-2"), Button).PerformClick()
                modDL.frmFLG.Close()
                Assert.False(modDL.frmFLG.Visible)
                ' Reopening must show chkONE ticked, because the value it reads back is now 4101,
                ' which includes bit 1.
                DirectCast(modDL.frmEDI.pnlOTR.Controls(chkFLG.Name & "-2"), Button).PerformClick()
                Assert.True(chkONE.Checked)

                ' A flag line may end after its bit value.
                Swap("dldmflag.txt", "zdoom dmflag1|" & vbCrLf & "No health|1" & vbCrLf)
                ' Start(Nothing) rebuilds the dialog from the swapped dldmflag.txt. Control 0 is
                ' the heading, and control 1 is expected to be the "No health" box.
                Start(Nothing)
                Assert.Equal("No health", modDL.frmFLG.pnlOTR.Controls(1).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub InPlaceEditOfNameAndMemo()
        Run(Sub()
                Dim frm = Start(strINI)
                ' ClickCell hits the middle of subitem 2, the NAME column, which is expected to
                ' open txtEDI over it holding the cell text.
                ClickCell(frm, 0, 2)
                Assert.True(frm.txtEDI.Visible)
                Assert.Equal("Doom II", frm.txtEDI.Text)
                frm.txtEDI.Text = "Doom 2"
                ' Enter commits the text to the row and sets CHANGE; Escape, below, discards it.
                Raise(frm.txtEDI, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.False(frm.txtEDI.Visible)
                Assert.Equal("Doom 2", Row(frm, 0)(1))
                Assert.True(frm.CHANGE)

                ' CHANGE is cleared first so the Escape case can show that it stays False.
                frm.CHANGE = False
                ClickCell(frm, 1, 3)
                frm.txtEDI.Text = "other"
                Raise(frm.txtEDI, "OnKeyDown", New KeyEventArgs(Keys.Escape))
                Assert.False(frm.txtEDI.Visible)
                Assert.Equal("memo two", Row(frm, 1)(2))
                Assert.False(frm.CHANGE)

                ' Column 4 is Engine, where a click is expected to open no editor; only NAME and
                ' MEMO edit in place.
                ClickCell(frm, 1, 4)
                Assert.False(frm.txtEDI.Visible)
            End Sub)
    End Sub

    Private Sub ClickCell(ByVal frm As frmLAUN, ByVal intROW As Integer, ByVal intCOL As Integer)
        ' The subitem's Bounds give the cell rectangle, and clicking its centre makes the list's
        ' hit test land in that cell.
        Dim rctCEL = frm.lstTTL.Items(intROW).SubItems(intCOL).Bounds
        Raise(frm.lstTTL, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, rctCEL.X + rctCEL.Width \ 2, rctCEL.Y + rctCEL.Height \ 2, 0))
    End Sub

    <Fact>
    Public Sub ColumnClickSortsAndReverses()
        Run(Sub()
                Dim frm = Start(strINI)
                ' With "12" against "2", string order puts "12" first, which the first click
                ' expects; a numeric order would not.
                frm.lstTTL.Items(0).SubItems(1).Text = "12"
                Raise(frm.lstTTL, "OnColumnClick", New ColumnClickEventArgs(1))
                Assert.Equal({"12", "2"}, {Row(frm, 0)(0), Row(frm, 1)(0)})
                ' A second click on the same column reverses the order.
                Raise(frm.lstTTL, "OnColumnClick", New ColumnClickEventArgs(1))
                Assert.Equal({"2", "12"}, {Row(frm, 0)(0), Row(frm, 1)(0)})
                Assert.Equal("Alpha", Row(frm, 0)(1))
                ' Clicking another column sorts by it, here putting "Doom II" before "Alpha".
                Raise(frm.lstTTL, "OnColumnClick", New ColumnClickEventArgs(2))
                Assert.Equal({"Doom II", "Alpha"}, {Row(frm, 0)(1), Row(frm, 1)(1)})
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveIsReadBackByANewWindow()
        Run(Sub()
                Dim frm = Start(strINI)
                ' SubItems(3) is MEMO. PATH is set to a path that no row uses, so the saved engine
                ' list must carry it as a third entry.
                frm.lstTTL.Items(1).SubItems(3).Text = "saved memo"
                frm.PATH = "/opt/other/engine"
                frm.CHANGE = True
                ' Saving is expected to confirm with a message box and clear CHANGE.
                Assert.Equal("設定を保存しました。", Answer("OK", Sub() frm.btnSAV.PerformClick()))
                Assert.False(frm.CHANGE)
                Dim strROW = {Row(frm, 0), Row(frm, 1)}
                Dim intSIZ = Sizes(frm)
                Dim objPAT = frm.PAT.ToArray()

                ' Start(Nothing) keeps the files just saved, so the new window must read back the
                ' same rows, sizes and engine list.
                Dim frmNEW = Start(Nothing)
                Assert.NotSame(frm, frmNEW)
                Assert.Equal(strROW, {Row(frmNEW, 0), Row(frmNEW, 1)})
                Assert.Equal(intSIZ, Sizes(frmNEW))
                Assert.Equal({Stub, "C:\Games\prboom.exe", "/opt/other/engine"}, objPAT)
                Assert.Equal(objPAT, frmNEW.PAT.ToArray())
            End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesMakeAFilledEntry()
        Run(Sub()
                Dim frm = Start(strINI)
                ' The list takes files, not a folder.
                For Each strDRG In {Stub, IO.Path.GetDirectoryName(Stub)}
                    Dim argENT As New DragEventArgs(New DataObject(DataFormats.FileDrop, {strDRG}), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
                    Raise(frm.lstTTL, "OnDragEnter", argENT)
                    Assert.Equal(If(strDRG = Stub, DragDropEffects.Copy, DragDropEffects.None), argENT.Effect)
                Next

                ' The expected row takes its name from the first file, a.wad, and its engine from
                ' the .exe. -file lists only the first four of the five .wad/.PK3 files, so e.wad
                ' is dropped. .deh and .bex get their own keys, and -iwad is "doom2.wad" though no
                ' dropped file names it.
                Dim strFLE = {"/w/a.wad", "/w/b.PK3", "/w/c.wad", "/w/d.wad", "/w/e.wad", "/w/x.deh", "/w/y.bex", "/w/eng.exe"}
                Raise(frm.lstTTL, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, strFLE), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                Assert.Equal({"3", "a", "", "eng", "/w/eng.exe", "-iwad ""doom2.wad"" -file ""/w/a.wad"" ""/w/b.PK3"" ""/w/c.wad"" ""/w/d.wad"" -deh ""/w/x.deh"" -bex ""/w/y.bex"" "}, Row(frm, 2))
                Assert.False(modDL.frmEDI.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub EngineListAddsReplacesAndDeletes()
        Run(Sub()
                Dim frm = Start(strINI)
                frm.btnENG.PerformClick()
                With Global.dlaunch.My.MyProject.Forms.frmENG
                    Assert.Equal({Stub, "C:\Games\prboom.exe"}, .lstENG.Items.Cast(Of String))
                    ' Add with an empty path box is expected to warn and add nothing.
                    Assert.Equal("DOOMエンジンのパスを入力して下さい。", Answer("OK", Sub() .btnADD.PerformClick()))
                    .txtENG.Text = "/opt/new/engine"
                    .btnADD.PerformClick()

                    .lstENG.SelectedIndex = 1
                    .txtENG.Text = "/opt/games/prboom-plus"
                    ' Replacing engine 1 is expected to update every row that used it, so row 1's
                    ' Engine and PATH now show prboom-plus.
                    .btnREP.PerformClick()
                    Assert.Equal({Stub, "/opt/games/prboom-plus", "/opt/new/engine"}, .lstENG.Items.Cast(Of String))
                    Assert.Equal({"prboom-plus", "/opt/games/prboom-plus"}, Row(frm, 1).Skip(3).Take(2))

                    .lstENG.SelectedIndex = 2
                    .btnDEL.PerformClick()
                    ' Deleting in the dialog is expected to update frm.PAT, the main window's
                    ' engine list.
                    Assert.Equal({Stub, "/opt/games/prboom-plus"}, frm.PAT.Cast(Of String))
                    .btnEND.PerformClick()
                End With
                ' After End, the editor's engine combo is expected to hold the same list.
                Assert.Equal({Stub, "/opt/games/prboom-plus"}, modDL.frmEDI.cmbPATH.Items.Cast(Of String))
                Assert.True(frm.CHANGE)
            End Sub)
    End Sub

    <Fact>
    Public Sub DoooomStartsTheEngineWithTheRowOptions()
        Run(Sub()
                Dim frm = Start(strINI)
                ' The script at Stub is expected to write its arguments to engine.log beside it,
                ' one per line. The old log is deleted first so the wait sees only this run.
                Dim strLOG = IO.Path.Combine(IO.Path.GetDirectoryName(Stub), "engine.log")
                IO.File.Delete(strLOG)
                frm.lstTTL.Items(0).Selected = True
                frm.btnOK.PerformClick()
                ' Polls for up to 10 seconds, then waits 300 ms more so the script can finish
                ' writing before the read.
                Dim datEND = Now.AddSeconds(10)
                Do Until IO.File.Exists(strLOG) OrElse Now > datEND
                    Threading.Thread.Sleep(100)
                Loop
                Threading.Thread.Sleep(300)
                ' The arguments keep the row's order and lose their quotes, with "my map.wad"
                ' arriving as one argument.
                Assert.Equal({"-fast", "-deh", "x.deh", "-file", "my map.wad", "b.wad", "-iwad", "doom2.wad", "-bex", "y.bex", "-skill", "4", "+dmflags", "4100"}, IO.File.ReadAllLines(strLOG))
            End Sub)
    End Sub

    <Fact>
    Public Sub DoooomWarnsWithoutARowOrAnEngine()
        Run(Sub()
                Dim frm = Start(strINI)
                ' With no row selected, a warning is expected instead of a start.
                Assert.Equal("一覧が選択されていません。", Answer("OK", Sub() frm.btnOK.PerformClick()))
                frm.lstTTL.Items(1).Selected = True
                ' Row 1 names C:\Games\prboom.exe, which is absent, so the engine-not-found
                ' warning is expected.
                Assert.Equal("DOOMエンジンが見つかりません。", Answer("OK", Sub() frm.btnOK.PerformClick()))
            End Sub)
    End Sub

End Class
