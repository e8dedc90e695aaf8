''' <summary>
''' A flag-picker dialog that builds a column of headings and checkboxes from dldmflag.txt, where
''' each checkbox's Tag holds a numeric flag value. Setting CHK_OTHER runs INIT, which ticks boxes
''' from the number in the linked text box, but only within the section whose heading equals the
''' engine name plus " dmflag1" or " dmflag2". DMFlag1, Engine and TXT_OTHER must therefore be set
''' before CHK_OTHER. OK sums the ticked Tags back into the text box and ticks the linked checkbox
''' when the sum is non-zero.
''' </summary>
Public Class frmDMFLG
    Private txtOTR As TextBox
    Private chkOTR As CheckBox
    Private strOTR As String
    Private colLBL As ArrayList
    Private colCHK As ArrayList
    Private bolFL1 As Boolean
    Private strENG As String
    Public WriteOnly Property DMFlag1() As Boolean
        Set(ByVal value As Boolean)
            bolFL1 = value
        End Set
    End Property
    Public WriteOnly Property Engine() As String
        Set(ByVal value As String)
            strENG = value
        End Set
    End Property
    Public Sub New()
        Dim ctrADD As Control
        Dim lngCNT As Integer, lngTOP As Integer
        Dim strLABEL As String = ""
        Dim strARY() As String
        Dim strNAM As String

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' Both lists are created before the file is read, so a failed read leaves them empty
        ' rather than Nothing. colCHK and colLBL are filled in step, so the same index gives a
        ' checkbox and the heading it sits under.
        colCHK = New ArrayList
        colLBL = New ArrayList
        'dldmflag.txtから読込
        Dim PATH_I As String = strパス & "\dldmflag.txt"
        Dim lngREC As Integer
        Dim strREC As String
        Dim strITM() As String
        Dim strIN As String = ""

        ' If the file cannot be read, the constructor exits and the panel stays empty.
        If テキスト読込(PATH_I, strIN, "Shift_JIS") = False Then
            Exit Sub
        End If
        strARY = Split(strIN, vbCrLf)
        For lngREC = 0 To strARY.Length - 1
            strREC = strARY(lngREC)
            strITM = Split(strREC, "|")
            ' Comment lines starting with "#" and lines without a "|" are skipped and do not
            ' advance the name counter.
            If Mid(strREC, 1, 1) = "#" Or strITM.Length < 2 Then
               Continue For
            End If
            lngCNT += 1
            ' An empty second field marks a section heading, spaced 6 pixels above and below. The
            ' heading text is kept in strLABEL for the checkboxes that follow it.
            If strITM(1) = "" Then
                lngTOP += 6
                ctrADD = New Label
                ctrADD.Text = strITM(0)
                Call SetCTR(ctrADD, lngTOP, 0, "LABEL" & lngCNT, enmTYP.LABEL)
                strLABEL = strITM(0)
                lngTOP += ctrADD.Height + 6
            Else
                strNAM = "opt" & lngCNT
                ctrADD = New CheckBox
                ctrADD.Text = strITM(0)
                ctrADD.Tag = strITM(1)
                Call SetCTR(ctrADD, lngTOP - 2, 0, strNAM, enmTYP.CHECKBOX)
                colCHK.Add(ctrADD)
                colLBL.Add(strLABEL)
                lngTOP += ctrADD.Height + 6
            End If
        Next

    End Sub
    Private Sub SetCTR(ByVal ctrADD As Control, ByVal intTOP As Integer, ByVal intLEFT As Integer, _
                       ByVal strNAM As String, ByVal lngTYP As enmTYP)
        ctrADD.Top = intTOP
        ctrADD.Left = intLEFT
        Select Case lngTYP
            Case enmTYP.CHECKBOX
                ctrADD.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                ctrADD.Name = strNAM
                ctrADD.Width = 160
            Case enmTYP.LABEL
                ctrADD.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                ctrADD.Name = strNAM
                ctrADD.Font = New Font(ctrADD.Font, FontStyle.Underline Or FontStyle.Bold)
        End Select
        ctrADD.AutoSize = True
        pnlOTR.Controls.Add(ctrADD)
    End Sub
    Public WriteOnly Property TXT_OTHER() As TextBox
        Set(ByVal value As TextBox)
            txtOTR = value
            strOTR = txtOTR.Text
        End Set
    End Property
    Public WriteOnly Property CHK_OTHER() As CheckBox
        Set(ByVal value As CheckBox)
            chkOTR = value
            ' INIT reads txtOTR, bolFL1 and strENG, so those must already be assigned.
            Call INIT()
        End Set
    End Property
    Private Sub INIT()
        Dim chkITM As CheckBox
        Dim strALL As String, strFLG As String, strSRC As String
        Dim lngIDX As Integer
        Dim intLEN(1) As Integer
        If bolFL1 = True Then
            strSRC = "dmflag1"
        Else
            strSRC = "dmflag2"
        End If
        ' For example, a text value of 5 becomes "101". A Tag of 4 ("100", length 3) tests
        ' position 1, which is "1", so the box is ticked. A Tag of 2 ("10", length 2) tests
        ' position 2, which is "0", so it is not.
        strALL = Convert.ToString(CLng(Val(txtOTR.Text)), 2)
        intLEN(0) = Len(strALL)
        For Each chkITM In colCHK
            chkITM.Checked = False
            strFLG = Convert.ToString(CLng(Val(chkITM.Tag)), 2)
            intLEN(1) = Len(strFLG)
            ' Only checkboxes under the heading "<engine> dmflag1" or "<engine> dmflag2" are
            ' compared, case-insensitively. All others stay unticked.
            If LCase(colLBL(lngIDX)) = LCase(strENG) & " " & strSRC Then
                ' The length check keeps Mid from getting a start position below 1 when the flag
                ' has more binary digits than the value.
                If intLEN(1) <= intLEN(0) AndAlso Mid(strALL, intLEN(0) - intLEN(1) + 1, 1) = "1" Then
                    chkITM.Checked = True
                End If
            End If
            lngIDX += 1
        Next
    End Sub

    Private Sub btnNG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNG.Click
        Me.Hide()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim chkITM As CheckBox
        Dim lngOK As Long
        For Each chkITM In colCHK
            If chkITM.Checked = True Then
                ' Tag is a string here and is converted at run time. For example, ticked Tags 1
                ' and 4 give 5.
                lngOK = lngOK + chkITM.Tag
            End If
        Next
        If Not txtOTR Is Nothing Then
            txtOTR.Text = lngOK
        End If
        If Not chkOTR Is Nothing Then
            chkOTR.Checked = lngOK > 0
        End If
        Me.Hide()
    End Sub

    Private Sub frmDMFLG_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' While the form is shown, closing only hides it, so the instance and its tick states can
        ' be reused. The lists are released only when a close arrives while the form is already
        ' hidden.
        If Me.Visible = True Then
            Me.Hide()
            e.Cancel = True
            Exit Sub
        End If
        colCHK = Nothing
        colLBL = Nothing
    End Sub
    Private Enum enmTYP As Integer
        CHECKBOX
        BUTTON
        LABEL
        OTHER
    End Enum
End Class
