Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one Windows Forms thread (the forms' default instances belong to the thread
''' that made them), starts the main window as the program does and answers its message boxes.
''' </summary>
Friend Module UI
    Private ctlUI As Control
    Private frmCUR As frmLAUN
    Private colORG As New Dictionary(Of String, Byte())

    Public Sub Run(ByVal act As Action)
        If ctlUI Is Nothing Then
            Dim evtRDY As New Threading.ManualResetEvent(False)
            Dim exUI As Exception = Nothing
            Dim thrUI As New Threading.Thread(Sub()
                                                  Try
                                                      ctlUI = New Control
                                                      Dim hdl = ctlUI.Handle
                                                  Catch ex As Exception
                                                      exUI = ex
                                                      ctlUI = Nothing
                                                  End Try
                                                  evtRDY.Set()
                                                  If exUI Is Nothing Then Application.Run()
                                              End Sub)
            thrUI.IsBackground = True
            thrUI.SetApartmentState(Threading.ApartmentState.STA)
            thrUI.Start()
            evtRDY.WaitOne()
            ' Without a display the thread has no message loop; fail here, not in Invoke's wait.
            If exUI IsNot Nothing Then Throw exUI
        End If
        Dim exERR As Exception = Nothing
        ctlUI.Invoke(New MethodInvoker(Sub()
                                           Try
                                               act()
                                           Catch ex As Exception
                                               exERR = ex
                                           End Try
                                       End Sub))
        If exERR IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(exERR).Throw()
    End Sub

    Public Function PathOf(ByVal strFLE As String) As String
        Return IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmLAUN).Assembly.Location), strFLE)
    End Function

    Public ReadOnly Property Stub() As String
        Get
            Return IO.Path.GetFullPath(PathOf("../../../../stubs/zdoom.sh"))
        End Get
    End Property

    ''' <summary>Writes strTXT into the data file strFLE, or removes it for Nothing, until Restore.</summary>
    Public Sub Swap(ByVal strFLE As String, ByVal strTXT As String)
        If Not colORG.ContainsKey(strFLE) Then colORG(strFLE) = IO.File.ReadAllBytes(PathOf(strFLE))
        If strTXT Is Nothing Then IO.File.Delete(PathOf(strFLE)) Else IO.File.WriteAllText(PathOf(strFLE), strTXT)
    End Sub

    ''' <summary>
    ''' Closes the last main window and opens a new one, shown, on strINI (Nothing keeps the files
    ''' as they are; otherwise dlengine.ini is removed).
    ''' </summary>
    Public Function Start(ByVal strINI As String) As frmLAUN
        If frmCUR IsNot Nothing AndAlso Not frmCUR.IsDisposed Then
            frmCUR.CHANGE = False
            frmCUR.Close()
        End If
        If strINI IsNot Nothing Then
            Swap("dlaunch.ini", Replace(strINI, "%STUB%", Stub))
            IO.File.Delete(PathOf("dlengine.ini"))
        End If
        frmCUR = Global.dlaunch.My.MyProject.Forms.frmLAUN
        frmCUR.Show()
        Application.DoEvents()
        Return frmCUR
    End Function

    ''' <summary>Puts the shipped data files back.</summary>
    Public Sub Restore()
        For Each kvpORG In colORG
            IO.File.WriteAllBytes(PathOf(kvpORG.Key), kvpORG.Value)
        Next
        colORG.Clear()
        IO.File.Delete(PathOf("dlengine.ini"))
    End Sub

    ''' <summary>Presses strBTN on the message box that act opens; returns its text.</summary>
    Public Function Answer(ByVal strBTN As String, ByVal act As Action) As String
        Dim strTXT As String = Nothing
        Dim tmrMSG As New Timer With {.Interval = 50}
        AddHandler tmrMSG.Tick, Sub()
                                    For Each frmOPN As Form In Application.OpenForms
                                        If frmOPN.GetType.Name = "MessageBoxForm" Then
                                            tmrMSG.Stop()
                                            strTXT = frmOPN.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmOPN)
                                            For Each ctlBTN As Control In frmOPN.Controls
                                                If ctlBTN.Text = strBTN Then DirectCast(ctlBTN, Button).PerformClick()
                                            Next
                                            Exit Sub
                                        End If
                                    Next
                                End Sub
        tmrMSG.Start()
        act()
        tmrMSG.Dispose()
        Return strTXT
    End Function

    ''' <summary>Raises a control's event as Windows Forms does, through its On… method.</summary>
    Public Sub Raise(ByVal ctl As Control, ByVal strNAM As String, ByVal e As EventArgs)
        ctl.GetType.GetMethod(strNAM, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {e})
        Application.DoEvents()
    End Sub

    ''' <summary>The texts of a row of the list: No., NAME, MEMO, Engine, PATH, Option.</summary>
    Public Function Row(ByVal frm As frmLAUN, ByVal intROW As Integer) As String()
        Return Enumerable.Range(1, 6).Select(Function(i) frm.lstTTL.Items(intROW).SubItems(i).Text).ToArray()
    End Function

    ''' <summary>The sizes that #SIZE holds: the window, then the columns No. to Option.</summary>
    Public Function Sizes(ByVal frm As frmLAUN) As Integer()
        Return {frm.Width, frm.Height}.Concat(Enumerable.Range(1, 6).Select(Function(i) frm.lstTTL.Columns(i).Width)).ToArray()
    End Function

    ''' <summary>The checkbox of the option panel whose Tag is strTAG, and its input.</summary>
    Public Function Panel(ByVal pnlOTR As Panel, ByVal strTAG As String, ByRef ctlINP As Control) As CheckBox
        For Each ctl As Control In pnlOTR.Controls
            If TypeOf ctl Is CheckBox AndAlso ctl.Tag = strTAG Then
                ctlINP = pnlOTR.Controls(ctl.Name & "-1")
                Return ctl
            End If
        Next
        Return Nothing
    End Function
End Module
