Module modDL

#Region "*** 変数定義 ***"
    ' strパス is the program's folder; frmLAUN.New sets it and creates the one editor and the one
    ' flags dialog that every form uses.
    Public strパス As String
    Public frmEDI As frmEDIT
    Public frmFLG As frmDMFLG
#End Region

#Region "*** ファイル操作 ***"
    ''' <summary>
    ''' Reads the whole file in the named encoding into strTXT; False when it cannot be read.
    ''' </summary>
    Public Function テキスト読込(ByVal strFLE As String, ByRef strTXT As String, ByVal strENC As String) As Boolean
        Try
            strTXT = System.IO.File.ReadAllText(strFLE, System.Text.Encoding.GetEncoding(strENC))
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the file anew in the named encoding; False when that fails.
    ''' </summary>
    Public Function テキスト書込(ByVal strFLE As String, ByVal strTXT As String, ByVal strENC As String) As Boolean
        Try
            System.IO.File.WriteAllText(strFLE, strTXT, System.Text.Encoding.GetEncoding(strENC))
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The file name of a path without its folder and extension, e.g. "C:\doom\zdoom.exe" gives
    ''' "zdoom". Both "\" and "/" end a folder.
    ''' </summary>
    Public Function GetFLE(ByVal strPAT As String) As String
        Dim strFLE As String = Mid(strPAT, InStrRev(Replace(strPAT, "/", "\"), "\") + 1)
        If InStrRev(strFLE, ".") > 0 Then strFLE = Strings.Left(strFLE, InStrRev(strFLE, ".") - 1)
        Return strFLE
    End Function
#End Region

#Region "*** オプション解析 ***"
    ''' <summary>
    ''' Finds strKEY as a whole word in strOPT and puts the words after it, up to the next one
    ''' that starts with "-" or "+", into strVAL without their quotes; strVAL always holds at least
    ''' one element. The key and its values are removed from strOPT. Returns whether the key was
    ''' there. Example: GetOPT("-iwad ""doom 2.wad"" -fast", "-iwad", v) leaves "-fast" and v(0)
    ''' = "doom 2.wad".
    ''' </summary>
    Public Function GetOPT(ByRef strOPT As String, ByVal strKEY As String, ByRef strVAL() As String) As Boolean
        Dim colWRD As New ArrayList
        Dim colVAL As New ArrayList
        Dim strWRD As String = ""
        Dim bolQUO As Boolean
        Dim intIDX As Integer

        '単語に分割（引用符内の空白は区切らない）
        For Each chrWRK As Char In strOPT & " "
            If chrWRK = " "c And bolQUO = False Then
                If strWRD <> "" Then colWRD.Add(strWRD)
                strWRD = ""
            Else
                If chrWRK = """"c Then bolQUO = Not bolQUO
                strWRD &= chrWRK
            End If
        Next

        'キーと値を取り出す
        intIDX = colWRD.IndexOf(strKEY)
        If intIDX <> -1 Then
            colWRD.RemoveAt(intIDX)
            Do While intIDX < colWRD.Count
                strWRD = colWRD(intIDX)
                If strWRD.StartsWith("-") Or strWRD.StartsWith("+") Then Exit Do
                colVAL.Add(Replace(strWRD, """", ""))
                colWRD.RemoveAt(intIDX)
            Loop
            strOPT = Join(colWRD.ToArray(), " ")
        End If

        If colVAL.Count = 0 Then colVAL.Add("")
        strVAL = colVAL.ToArray(GetType(String))
        Return intIDX <> -1
    End Function
#End Region

#Region "*** ドラッグ＆ドロップ ***"
    ''' <summary>
    ''' Allows a copy-drop of files (bolFILE True) or of a folder (bolFILE False), and nothing else.
    ''' </summary>
    Public Sub File_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs, ByVal bolFILE As Boolean)
        Dim strDAT() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())

        e.Effect = DragDropEffects.None
        If strDAT Is Nothing OrElse strDAT.Length = 0 Then Exit Sub
        If If(bolFILE, System.IO.File.Exists(strDAT(0)), System.IO.Directory.Exists(strDAT(0))) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Public Sub File_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        Dim strDAT() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        If strDAT Is Nothing OrElse strDAT.Length = 0 Then Exit Sub
        sender.Text = strDAT(0)
    End Sub
#End Region

#Region "*** 参照ボタン ***"
    ''' <summary>
    ''' The "..." buttons: the chosen path goes into the control named by the button's Tag,
    ''' looked up anywhere on the form. Cancel changes nothing.
    ''' </summary>
    Public Sub FILE_Click(ByVal frmTRG As Form, ByVal sender As Object, ByVal e As EventArgs)
        Using dlgFLE As New OpenFileDialog
            dlgFLE.CheckFileExists = True
            If dlgFLE.ShowDialog(frmTRG) = DialogResult.OK Then SetPATH(frmTRG, sender, dlgFLE.FileName)
        End Using
    End Sub

    Public Sub FILE2_Click(ByVal frmTRG As Form, ByVal sender As Object, ByVal e As EventArgs)
        Using dlgFLE As New SaveFileDialog
            dlgFLE.OverwritePrompt = False
            If dlgFLE.ShowDialog(frmTRG) = DialogResult.OK Then SetPATH(frmTRG, sender, dlgFLE.FileName)
        End Using
    End Sub

    Public Sub DIR_Click(ByVal frmTRG As Form, ByVal sender As Object, ByVal e As EventArgs)
        Using dlgDIR As New FolderBrowserDialog
            If dlgDIR.ShowDialog(frmTRG) = DialogResult.OK Then SetPATH(frmTRG, sender, dlgDIR.SelectedPath)
        End Using
    End Sub

    Private Sub SetPATH(ByVal frmTRG As Form, ByVal sender As Object, ByVal strPAT As String)
        Dim ctrWRK() As Control = frmTRG.Controls.Find(sender.Tag, True)
        If ctrWRK.Length > 0 Then ctrWRK(0).Text = strPAT
    End Sub
#End Region

End Module

''' <summary>
''' Orders the String() records of frmLAUN.リストソート by element 0, the other way round for
''' Descending.
''' </summary>
Public Class ItemComparer
    Implements IComparer

    Private srtORD As SortOrder

    Public Sub New(ByVal srtSRT As SortOrder)
        srtORD = srtSRT
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim intRET As Integer = String.Compare(x(0), y(0))
        If srtORD = SortOrder.Descending Then intRET = -intRET
        Return intRET
    End Function
End Class
