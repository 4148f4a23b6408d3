' Loads a chosen family into the top form, builds its display name, and keeps a back-navigation
' cache of earlier families. loadFamily drives the work: CheckFamInfo copies loadedFamId into
' m_StrFamId and derives the names, and getParetntsInfam and the two GetAllFamsIdofUser routines
' look up parent rows in tbl_child_fam. After that, loadFamily resets and refills the panels. The
' query routines share the form-level con, ds, da and sql, and each clears ds before filling it.
' getParetntsInfam must run before the other two because it supplies the parent ids they use as
' itUser. WndProc also filters some window messages.
Imports OleDb
Imports System.Drawing.Printing
Partial Public Class frmTop
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Listen for maximize operation
        '
        If (m.Msg = &H112) AndAlso (m.WParam.ToInt32 = &HF030) Then

            ' Do nothing
            Return

        End If

        ' Listen for double click on titlebar operation
        '
        If (m.Msg = &HA1) AndAlso (m.WParam.ToInt32 = &H2) Then

            ' Do nothing
            Return

        End If

        ' Any error raised while the base class handles the message is ignored.
        On Error Resume Next
        ' If we got here, pass the message to the default procedure
        '
        MyBase.WndProc(m)
    End Sub
    ''' <summary>
    ''' Refreshes the display names from loadedFamId; callers must set loadedFamId first.
    ''' </summary>
    Private Sub CheckFamInfo()

        m_StrFamId = loadedFamId
        loadFamilyInfo()

        ' Zero means no family was found, and the names and LoadFamilyFullNameStr keep whatever
        ' the previous call left.
        If m_StrFamId = 0 Then
            Return
        End If
        var1Lang = m_strLang
        cFamNum = m_StrChildNum

        TopFatherName = m_StrAbaName
        TopMotherName = m_StrImaName
        TopFamilyName = m_StrFamName
        TopOldFamilyName = m_StrImaFamName

        ' Cleared first, so an aLang other than Heb or Eng leaves the full name empty.
        LoadFamilyFullNameStr = ""

        ' With both parents, the father, var1Lang, the mother and the family name are joined; for
        ' example Dan, Ruth and Levi give "Dan" & var1Lang & "Ruth Levi". A single-parent setting
        ' replaces this with one parent's name.
        ShowLoaderString = TopFatherName & var1Lang & TopMotherName & " " & TopFamilyName

        If m_StrParentOneSet = "Father" Then
            ShowLoaderString = TopFatherName & " " & TopFamilyName
        End If

        If m_StrParentOneSet = "Mother" Then
            ShowLoaderString = TopMotherName & " " & TopFamilyName
        End If

        If aLang = "Heb" Then
            LoadFamilyFullNameStr = "משפחת " & ShowLoaderString
        End If

        If aLang = "Eng" Then
            LoadFamilyFullNameStr = ShowLoaderString & " Family"
        End If

    End Sub
    ''' <summary>
    ''' Sets t_AbaParentID and t_ImaParentID from the parent rows of the current family.
    ''' </summary>
    Sub getParetntsInfam()

        m_StrFamId = loadedFamId

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        ' Only rows with cnumber above 20 are parent rows; the loop treats 21 as father and 22 as
        ' mother.
        sql = "SELECT * FROM tbl_child_fam" & " where famid = " & m_StrFamId & " and cnumber > " & 20
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")
        MaxRows = ds.Tables("childfamily").Rows.Count
        ' Rows(0) needs at least one matching row, otherwise this line throws.
        Dim rowsC As DataRow = ds.Tables("childfamily").Rows(0)
        For IToBig As Integer = 0 To MaxRows - 1
            ' With late binding the text is compared with 21 as a number. If several rows match,
            ' the last one wins, and if none match, the earlier parent id is kept.
            If (ds.Tables("childfamily").Rows(IToBig).Item(3).ToString) = 21 Then
                t_AbaParentID = ds.Tables("childfamily").Rows(IToBig).Item(2).ToString
            End If
            If (ds.Tables("childfamily").Rows(IToBig).Item(3).ToString) = 22 Then
                t_ImaParentID = ds.Tables("childfamily").Rows(IToBig).Item(2).ToString
            End If
        Next

        If con.State = ConnectionState.Open Then con.Close()

    End Sub

    ''' <summary>
    ''' For the user in itUser, lists the families where that user is a parent and notes a family
    ''' where the user is a child.
    ''' </summary>
    Private Sub GetAllFamsIdofUserAba()

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam" & " where userid = " & itUser & " and  cnumber < " & 21
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        Dim v_StrFamIdTargil As Integer = ds.Tables("childfamily").Rows.Count
        Dim v_FamIdFirst As Object = Nothing
        ' Column 1 of the first child row is read here because the ds.Clear below discards the
        ' table.
        If v_StrFamIdTargil > 0 Then v_FamIdFirst = ds.Tables("childfamily").Rows(0).Item(1)

        ds.Clear()

        sql = "SELECT * FROM tbl_child_fam" & " where userid = " & itUser & " and  cnumber > " & 20
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        g_StrFamIdMaxAba = ds.Tables("childfamily").Rows.Count
        For IToBig As Integer = 0 To g_StrFamIdMaxAba - 1
            ' Column 9 of each row picks the array slot and column 1 is the family id stored
            ' there; loadFamily later reads slots 1 and 2.
            g_StrFamIdsAba(ds.Tables("childfamily").Rows(IToBig).Item(9).ToString) = ds.Tables("childfamily").Rows(IToBig).Item(1).ToString
        Next

        If con.State = ConnectionState.Open Then con.Close()

        If v_StrFamIdTargil > 0 Then
            ' The row count tested above comes from the cnumber < 21 query, and the family id is
            ' the one kept from its first row before ds.Clear.
            m_StrFamId = v_FamIdFirst
        End If

    End Sub

    ''' <summary>
    ''' Works like GetAllFamsIdofUserAba but fills g_StrFamIdsIma and g_StrFamIdMaxIma.
    ''' </summary>
    Private Sub GetAllFamsIdofUserIma()

        If con.State = ConnectionState.Closed Then con.Open()

        ds.Clear()
        sql = "SELECT * FROM tbl_child_fam" & " where userid = " & itUser & " and  cnumber < " & 21
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        Dim v_StrFamIdTargil As Integer = ds.Tables("childfamily").Rows.Count
        Dim v_FamIdFirst As Object = Nothing
        If v_StrFamIdTargil > 0 Then v_FamIdFirst = ds.Tables("childfamily").Rows(0).Item(1)

        ds.Clear()

        sql = "SELECT * FROM tbl_child_fam" & " where userid = " & itUser & " and  cnumber > " & 20
        da = New OleDbDataAdapter(sql, con)
        da.Fill(ds, "childfamily")

        g_StrFamIdMaxIma = ds.Tables("childfamily").Rows.Count
        For IToBig As Integer = 0 To g_StrFamIdMaxIma - 1
            g_StrFamIdsIma(ds.Tables("childfamily").Rows(IToBig).Item(9).ToString) = ds.Tables("childfamily").Rows(IToBig).Item(1).ToString
        Next

        If con.State = ConnectionState.Open Then con.Close()

        If v_StrFamIdTargil > 0 Then
            m_StrFamId = v_FamIdFirst
        End If

    End Sub
    Public Sub loadFamily()

        ' itUserNum is reset on every load, so the 23 and 24 branches below apply only if a
        ' routine called in between changes it.
        itUserNum = 0

        ' When a picture drag-save was cancelled, the lookup is skipped and the names from the
        ' previous load are reused.
        If FormFocusAddPics <> "CancelDragPicSave" Then

            CheckFamInfo()

            ' The mother's lookup runs before the father's, so where both set m_StrFamId the
            ' father's value is last. The CheckFamInfo call below still overwrites it from
            ' loadedFamId.
            If m_StrAbaGaros > 0 Or m_StrImaGrosa > 0 Then
                getParetntsInfam()
                itUser = t_ImaParentID
                GetAllFamsIdofUserIma()
                itUser = t_AbaParentID
                GetAllFamsIdofUserAba()
                If itUserNum = 23 Then
                    loadedFamId = g_StrFamIdsAba(1)
                End If
                If itUserNum = 24 Then
                    loadedFamId = g_StrFamIdsIma(1)
                End If
                m_StrAbaOrImaGarosAlreadySet = True
            End If

            CheckFamInfo()

            ' The flag set in the branch above is used once here and then cleared, so slot 2 is
            ' applied only on the load that filled the arrays.
            If m_StrAbaOrImaGarosAlreadySet = True Then
                If itUserNum = 23 Then
                    m_StrAbaGaros = g_StrFamIdsAba(2)
                End If
                If itUserNum = 24 Then
                    m_StrAbaGaros = g_StrFamIdsIma(2)
                End If
                m_StrAbaOrImaGarosAlreadySet = False

            End If

            Application.DoEvents()

            ' An unknown family shows a message, clears loadedFamId and leaves before the loader
            ' opens.
            If m_StrFamId = 0 Then

                If aLang = "Heb" Then
                    msgStr = "המשפחה לא קיימת"
                End If

                If aLang = "Eng" Then
                    msgStr = "The Family does not Exist"
                End If

                messageOnTop()

                loadedFamId = 0

                Exit Sub

            End If

        End If

        Application.DoEvents()

        ShowLoader()

        Application.DoEvents()

        If ((m_StrParentOneSet = "Father") Or (m_StrParentOneSet = "Mother")) Then
            If (m_StrParentOneSet = "Father") Then
                LoadFamilyFullNameStrWrite = TopFatherName & " " & TopFamilyName
                ShowLoaderString = TopFatherName & " " & TopFamilyName
            End If
            If (m_StrParentOneSet = "Mother") Then
                LoadFamilyFullNameStrWrite = TopMotherName & " " & TopFamilyName
                ShowLoaderString = TopMotherName & " " & TopFamilyName
            End If
        Else
            LoadFamilyFullNameStrWrite = TopFatherName & var1Lang & TopMotherName & " " & TopFamilyName
            ShowLoaderString = TopFatherName & var1Lang & TopMotherName & " " & TopFamilyName
        End If

        ' This is true unless loadMap and loadSeq are both True; the same test guards the panel
        ' resets and the history and video loading.
        If (loadMap = False) Or (loadSeq = False) Then
            WriteToFile()
        End If


        ' A "New" load leaves the cache untouched. For any other load, "Minus" steps back one
        ' entry, and everything else pushes the current family.
        If LoadOrRefresh <> "New" Then

            ' For example, with entries 1 = A and 2 = B and the index at 2, stepping back sets the
            ' index to 1 and restores A's id and name.
            If (loadLoaded = "Minus") Then
                loadedFamIdCacheNum -= 1
                loadLoadedKeep = False
                loadedFamId = loadedFamIdCache(loadedFamIdCacheNum)
                LoadFamilyFullNameStr = loadedfamNameCache(loadedFamIdCacheNum)
            Else
                ' The first push goes to slot 1, because the cache index starts from 0.
                loadedFamIdCacheNum += 1
                loadedFamIdCache(loadedFamIdCacheNum) = loadedFamId
                loadedfamNameCache(loadedFamIdCacheNum) = LoadFamilyFullNameStr
            End If

            loadLoaded = "Non"

        End If


        TlpHisAndVidCmd.Visible = True
        PnlEvents.Visible = False
        PnlMyFamilyApps.Visible = False
        PnlBigPic.Visible = False

        If (loadMap = False) Or (loadSeq = False) Then


            ' The back button needs at least two entries, so that an earlier family exists.
            If loadedFamIdCacheNum >= 2 Then
                BtnFamMoveMinus.Visible = True
            Else
                BtnFamMoveMinus.Visible = False
            End If


            ResetVideo()

            ResetHis()

            ResetFamilyPic()

            ResetFamilyPicInfo()

            resetGarosInfo()

            StopAllFrmTopAction()

        End If


        Application.DoEvents()

        loadFamilyUserId()

        loadFamilyPictures()

        If (loadMap = False) Or (loadSeq = False) Then
            loadFamilyHistory()

            ChangePicLoaded = False

            loadFamilyVideo()

            showFamilyPnlBtn()

            ' Under the MyFamily license, a "Limit" result forces Status to "Show", which picks
            ' the view colors below.
            If UserLicense = "MyFamily" Then
                MyFamilyPicAndInfo()
                If MyFamilyPicAndInfoStatus = "Limit" Then
                    If aLang = "Heb" Then
                        msgStr = "לא ניתן לערוך את המשפחה המוצגת"
                    End If

                    If aLang = "Eng" Then
                        msgStr = "This Family Cannot be Edit"
                    End If
                    messageOnTop()
                    Status = "Show"
                End If
            End If
        End If

        ao()
        FormFocus = "Show"

        If Status = "Show" Then
            ShowColor()
        End If


        If Status = "Edit" Then
            EditColor()
        End If


        Application.DoEvents()


        ' Closes the loader opened by ShowLoader; the early exit above happens before it is
        ' opened.
        loaderShow.Close()
        loaderShow.Dispose()


    End Sub


    Private Sub resetGarosInfo()
        Dim rowc As Integer
        ' Clears slots 1 to 20 for both groups; slot 0 is not touched.
        For GorH As Integer = 1 To 2 Step 1
            g_StrUserGMax(GorH) = 0
            For rowc = 1 To 20 Step 1
                g_StrUserGId(GorH, rowc) = 0
                g_StrUserGName(GorH, rowc) = ""
            Next
        Next
    End Sub
    Public Sub StopAllFrmTopAction()
        TmrActionDisable()
    End Sub

    ''' <summary>
    ''' Closes the video form and detaches it and its control strip from the layout; Remove and
    ''' Clear take the controls off without disposing them.
    ''' </summary>
    Private Sub ResetVideo()

        frmVideo.frmVideoClose()
        TlpVideo.Controls.Remove(frmVideo)
        TlpVideo.Controls.Remove(TlpVideoControl)
        TlpVideoControl.Controls.Remove(BtnVidBig)
        TlpVideoControl.Controls.Remove(lblVid)
        TlpVideoControl.Controls.Remove(BtnVideoClose)

        TlpVideo.Controls.Clear()

        PnlVid.Visible = False

        TlpHisAndVidCmd.Visible = True

        PnlHisAndVid.BorderStyle = BorderStyle.None

    End Sub

    Private Sub ResetHis()

        PnlHis.Visible = False
        TxtHis.Text = ""
        TxtHis.Visible = False
        ' Stopping Timer1 and clearing moveFromTxtHis ends any history text movement still pending
        ' from the previous family.
        Timer1.Enabled = False
        moveFromTxtHis = False

        PnlHisAndVid.BorderStyle = BorderStyle.None

    End Sub

End Class
