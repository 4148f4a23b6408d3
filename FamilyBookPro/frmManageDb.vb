Imports System.IO

Public Class frmManageDb
    ''' <summary>
    ''' Entry i of DelPicId and DelPicStr belongs to the same picture row; filling starts at index
    ''' 1, so index 0 stays unused.
    ''' </summary>
    Dim DelPicId(100000) As Integer
    Dim DelPicStr(100000) As String
    ''' <summary>
    ''' picMaxRowsC holds how many entries the last search stored and is the loop bound in
    ''' BtnDel_Click; picMaxRows is the full row count of the last load.
    ''' </summary>
    Dim picMaxRowsC As Integer
    Dim picMaxRows As Integer
    ''' <summary>
    ''' Mode string compared exactly in BtnDelMissingPic_Click; it is empty until a mode button is
    ''' pressed, so the action button matches no branch before then.
    ''' </summary>
    Dim ToDo As String


    Private Sub frmManageDb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' frmTop actions stay stopped while this form is open and are resumed by TmrActionEnable
        ' in BtnHome_Click.
        frmTop.StopAllFrmTopAction()
        SetFormLang()
    End Sub
    ''' <summary>
    ''' Captions are chosen by aLang; any value other than "Heb" or "Eng" leaves the designer
    ''' captions in place.
    ''' </summary>
    Private Sub SetFormLang()
        If aLang = "Heb" Then
            Me.Text = "ניהול נתונים"
            BtnHome.Text = "בית"

            BtnDelMissingPic.Text = "חפש"
            BtnDel.Text = "מחק"
            btnPicNoLink.Text = "תמונה ללא קישור"
            BtnLinkNoPic.Text = "קישור ללא תמונה"
            btnVidNoLink.Text = "וידאו ללא קישור"
            BtnLinkNoVid.Text = "קישור ללא וידאו"
            BtnEngToHeb.Text = "המר" & vbCrLf & "ת. לועזי לעברי"
            btnHebToEng.Text = "המר" & vbCrLf & "ת. עברי ללועזי"
            btnFamNotLinked.Text = "משפחה ללא קישור"

        End If
        If aLang = "Eng" Then
            Me.Text = "Manage DataBase"
            BtnHome.Text = "Home"

            BtnDelMissingPic.Text = "Search"
            BtnDel.Text = "Delete"
            btnPicNoLink.Text = "Picture with no Link"
            BtnLinkNoPic.Text = "Link without Pictures"
            btnVidNoLink.Text = "Video with no Link"
            BtnLinkNoVid.Text = "Link without Video"
            BtnEngToHeb.Text = "Convert" & vbCrLf & "Gregorien to Hebrew"
            btnHebToEng.Text = "Convert" & vbCrLf & "Hebrew to Gregorien"
            btnFamNotLinked.Text = "Families with no Link"
        End If
    End Sub

    Private Sub BtnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHome.Click
        frmTop.TmrActionEnable()
        Me.Close()
        Me.Dispose()
        frmTop.BringToFront()

    End Sub
    Private Sub frmManageDb_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Zero means no colour was selected, so designer colours are kept; otherwise the low and
        ' high shades are reapplied on every paint.
        If ColorSelectInt <> 0 Then
            setColor()
        End If
    End Sub


    Private Sub setColor()
        tlpUp.BackColor = Color.FromArgb(ColorSelectIntLow)
        TlpTop.BackColor = Color.FromArgb(ColorSelectIntHigh)
    End Sub


    Private Sub lblMissingPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMissingPic.Click

    End Sub

    Private Sub BtnDelMissingPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelMissingPic.Click

        If ToDo = "PicNoLink" Then

            LstMissingPic.Items.Clear()

            If aLang = "Heb" Then lblMissingPic.Text = "מחפש..."
            If aLang = "Eng" Then lblMissingPic.Text = "Searching..."

            ' The DataSet is shared, so it is cleared first; otherwise a second search would add
            ' the rows again to "pictures" and count them twice.
            ds.Clear()
            sql = "SELECT * FROM tbl_pic"
            da = New OleDb.OleDbDataAdapter(sql, con)

            da.Fill(ds, "pictures")

            picMaxRows = ds.Tables("pictures").Rows.Count
            Dim BackDelPicCount As Integer

            For i = 0 To picMaxRows - 1
                ' Column 1 holds the file name relative to the picture folder and column 0 the id,
                ' e.g. folder Pics and name a.jpg give Pics\a.jpg.
                findIfPicExistStr = FBPicFolderLocation & "\" & ds.Tables("pictures").Rows(i).Item(1).ToString

                If File.Exists(findIfPicExistStr) = False Then
                    ' The counter is raised before storing, so the first missing picture lands at
                    ' index 1, matching the 1-based loop in BtnDel_Click.
                    BackDelPicCount = BackDelPicCount + 1

                    ' The id text is converted to Integer on assignment because the array is typed
                    ' Integer.
                    DelPicId(BackDelPicCount) = ds.Tables("pictures").Rows(i).Item(0).ToString
                    DelPicStr(BackDelPicCount) = ds.Tables("pictures").Rows(i).Item(1).ToString
                    LstMissingPic.Items.Add(ds.Tables("pictures").Rows(i).Item(1).ToString)
                End If

            Next

            ' picMaxRowsC is only updated when something was found; with zero results BtnDel is
            ' hidden, so the older count is not reachable through it.
            If BackDelPicCount > 0 Then
                picMaxRowsC = BackDelPicCount

                LstMissingPic.Visible = True
                BtnDel.Visible = True
                If aLang = "Heb" Then lblMissingPic.Text = "נמצאו " & BackDelPicCount & " תמונות מקושרות ללא תמונה"
                If aLang = "Eng" Then lblMissingPic.Text = BackDelPicCount & " Link Pictures was found that dosent have Pictures"
            Else
                BtnDel.Visible = False
                If aLang = "Heb" Then lblMissingPic.Text = "כל התמונות במאגר הנתונים מקושרות לקובץ תמונה"
                If aLang = "Eng" Then lblMissingPic.Text = "All the Pictures in the DataBase are linked to a Picture"
            End If

        End If

        If ToDo = "LinkNoPic" Then
        End If


        If ToDo = "VidNoLink" Then
        End If


        If ToDo = "LinkNoVid" Then
        End If


        If ToDo = "EngToHeb" Then
        End If


        If ToDo = "HebToEng" Then
        End If


        If ToDo = "FamNotLinked" Then

        End If


    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click

        ' Each stored id is placed in the shared p_StrPicId before DelPic is called; e.g. three
        ' missing pictures give ids at 1 to 3 and three DelPic calls.
        For i = 1 To picMaxRowsC
            p_StrPicId = DelPicId(i)
            DelPic()
        Next
        ' The arrays and picMaxRowsC are not reset here; the next search overwrites them from
        ' index 1.
        LstMissingPic.Visible = False
        BtnDel.Visible = False

        If aLang = "Heb" Then lblMissingPic.Text = "הקישור של התמונות נמחק ממאגר הנתונים"
        If aLang = "Eng" Then lblMissingPic.Text = "All the Pictures link Deleted from the DataBase"
        LstMissingPic.Items.Clear()

    End Sub

    ''' <summary>
    ''' Hides the six conversion and link mode buttons; btnFamNotLinked is not among them.
    ''' </summary>
    Private Sub HideAllBtn()
        btnPicNoLink.Visible = False
        BtnLinkNoPic.Visible = False
        btnVidNoLink.Visible = False
        BtnLinkNoVid.Visible = False
        BtnEngToHeb.Visible = False
        btnHebToEng.Visible = False

    End Sub

    ''' <summary>
    ''' Sets the mode and prompt only; the action button's visibility stays as an earlier click left
    ''' it.
    ''' </summary>
    Private Sub btnFamNotLinked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFamNotLinked.Click
        ToDo = "FamNotLinked"
        If aLang = "Heb" Then lblMissingPic.Text = "הצג את המשפחות שאינן מקושרות"
        If aLang = "Eng" Then lblMissingPic.Text = "Write the Families that are not Linked"

    End Sub

    ''' <summary>
    ''' This mode shows both the action button and the label; the search itself runs when the action
    ''' button is clicked.
    ''' </summary>
    Private Sub btnPicNoLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPicNoLink.Click
        ToDo = "PicNoLink"
        If aLang = "Heb" Then lblMissingPic.Text = "הצג את התמונות שיש להם קישור, אך חסרים בספריית התמונות"
        If aLang = "Eng" Then lblMissingPic.Text = "Write the Pictures that have link to a missing file"
        BtnDelMissingPic.Visible = True
        lblMissingPic.Visible = True
    End Sub

    Private Sub btnVidNoLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVidNoLink.Click
        ToDo = "VidNoLink"
        If aLang = "Heb" Then lblMissingPic.Text = "הצג את קטעי הוידאו שיש להם קישור, אך חסרים בספריית הוידאו"
        If aLang = "Eng" Then lblMissingPic.Text = "Write the Video Clips that have link to a missing file"
    End Sub

    Private Sub BtnLinkNoVid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLinkNoVid.Click
        ToDo = "LinkNoVid"
        If aLang = "Heb" Then lblMissingPic.Text = "הצג את קטעי הוידאו שאינם מקושרים"
        If aLang = "Eng" Then lblMissingPic.Text = "Write the Video Clips that does not have any Link"

    End Sub

    Private Sub BtnLinkNoPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLinkNoPic.Click
        ToDo = "LinkNoPic"
        If aLang = "Heb" Then lblMissingPic.Text = "הצג את התמונות שאינן מקושרות"
        If aLang = "Eng" Then lblMissingPic.Text = "Write the Pictures that does not have any Link"
    End Sub

    ''' <summary>
    ''' This and the HebToEng mode rename the action button to Convert, and selecting the PicNoLink
    ''' mode afterwards does not restore the Search caption.
    ''' </summary>
    Private Sub BtnEngToHeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEngToHeb.Click
        ToDo = "EngToHeb"
        If aLang = "Heb" Then lblMissingPic.Text = "המר תאריך לועזי לעברי"
        If aLang = "Eng" Then lblMissingPic.Text = "Convert Gregorien Date to Hebrew Date"
        If aLang = "Heb" Then BtnDelMissingPic.Text = "המר"
        If aLang = "Eng" Then BtnDelMissingPic.Text = "Convert"
        BtnDelMissingPic.Visible = True

    End Sub

    ''' <summary>
    ''' Unlike the EngToHeb mode, this one also makes the label visible.
    ''' </summary>
    Private Sub btnHebToEng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHebToEng.Click
        ToDo = "HebToEng"
        If aLang = "Heb" Then lblMissingPic.Text = "המר תאריך עברי ללועזי"
        If aLang = "Eng" Then lblMissingPic.Text = "Convert Hebrew Date to Gregorien Date"
        If aLang = "Heb" Then BtnDelMissingPic.Text = "המר"
        If aLang = "Eng" Then BtnDelMissingPic.Text = "Convert"
        BtnDelMissingPic.Visible = True
        lblMissingPic.Visible = True
    End Sub


End Class
