' Saves the family form's data by copying text boxes, check boxes and option buttons into shared
' module-level fields (m_, u_, f_ and g_ prefixes) and then calling shared routines that read
' those fields, so each field must be set before its routine is called. Children are saved in
' slots 1 to the count in ListBox1, and parents in slots 21 (filled from the father fields) and 22
' (filled from the mother fields). When a new family is added around an existing user, GoTo
' branches relink that user instead of creating a new one. Typed dates are sorted into a size code
' and the 11/11/1111 placeholder. One routine swaps family display order through OleDb adapters
' and command builders.
Imports OleDb

Partial Public Class frmFamily
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Swaps the order chosen in CmbGrosaFamilyShowOrder with GrosaFamOrderNum in tbl_child_fam and
	''' tbl_fam. It opens the connection if needed and closes it at the end. Each block clears ds
	''' before refilling, so rows from the previous query don't pile up in the shared DataSet.
	''' </summary>
	Private Sub UpdateGrosaOrderFam()
		If con.State = ConnectionState.Closed Then
			con.Open()
		End If
		ds.Clear()
		' OleDb binds the ? placeholders by position, so the "@userid" name is only a label. The
		' cnumber filter keeps slots below 21, which are the child slots.
		sql = "SELECT * FROM tbl_child_fam where userid = ? and  cnumber < " & 21
		da = New OleDb.OleDbDataAdapter(sql, con)
		da.SelectCommand.Parameters.AddWithValue("@userid", m_StrUsersId(22))
		da.Fill(ds, "childfamily")

		Dim lKnownChildKeyID As Integer 'Primary Key ID For The Known Child In ChildFamily DB
		Dim lBuilder As OleDbCommandBuilder
		Dim Ychild As Integer
		Dim i As Integer
		Dim x = 0
		' Only row 0 is changed, because i is never assigned and stays 0. Its column 1 is kept as
		' a key for the loop below, and column 4 gets the family id at the chosen order. For
		' example, a combo text of "3" stores g_StrFamIdsIma(3).
		If ds.Tables("childfamily").Rows.Count > x AndAlso ds.Tables("childfamily").Rows(x).Item(3) < 21 Then
			lKnownChildKeyID = ds.Tables("childfamily").Rows(i).Item(1)
			ds.Tables("childfamily").Rows(i).Item(4) = g_StrFamIdsIma(CInt(CmbGrosaFamilyShowOrder.Text)) '总览里面不可以重复冲突的!
		End If
		' The command builder generates the UPDATE from the SELECT, so da.Update writes back only
		' the changed rows. The table must return its primary key for this to work.
		lBuilder = New OleDbCommandBuilder(da)
		da.Update(ds, "childfamily")
		ds.Clear()
		sql = "SELECT * FROM tbl_child_fam where userid = ? and  cnumber = " & 22
		da = New OleDb.OleDbDataAdapter(sql, con)
		da.SelectCommand.Parameters.AddWithValue("@userid", m_StrUsersId(22))
		da.Fill(ds, "childfamily")
		Dim y As Integer
		y = ds.Tables("childfamily").Rows.Count
		For iChild As Integer = 0 To y - 1
			' Swaps the order values in column 9. For example, with a combo of "2" and
			' GrosaFamOrderNum 5, a row holding 2 becomes 5 and a row holding 5 becomes 2. The
			' Else keeps a row that was just changed from being swapped back in the same pass.
			If CmbGrosaFamilyShowOrder.Text = ds.Tables("childfamily").Rows(iChild).Item(9) Then
				ds.Tables("childfamily").Rows(iChild).Item(9) = GrosaFamOrderNum
				ds.Tables("childfamily").Rows(iChild).Item(4) = lKnownChildKeyID '总览里面不可以重复冲突的!
			Else
				If GrosaFamOrderNum = ds.Tables("childfamily").Rows(iChild).Item(9) Then
					ds.Tables("childfamily").Rows(iChild).Item(9) = CmbGrosaFamilyShowOrder.Text
					ds.Tables("childfamily").Rows(iChild).Item(4) = g_StrFamIdsIma(CmbGrosaFamilyShowOrder.Text) '总览里面不可以重复冲突的!
				End If
			End If
			lBuilder = New OleDbCommandBuilder(da)
			da.Update(ds, "childfamily")
		Next

		ds.Clear()
		sql = "SELECT * FROM tbl_fam where famid "
		da = New OleDb.OleDbDataAdapter(sql, con)
		da.Fill(ds, "familys")

		y = ds.Tables("familys").Rows.Count
		For iChild As Integer = 0 To y - 1
			' Finds the family whose id sits at GrosaFamOrderNum, remembers that id and zeroes its
			' column 10. The next loop depends on this: it writes the remembered id into the
			' family at the chosen order. If nothing matches, the value from row 0 above is used
			' instead.
			If ds.Tables("familys").Rows(iChild).Item(0) = g_StrFamIdsIma(GrosaFamOrderNum) Then
				lKnownChildKeyID = ds.Tables("familys").Rows(iChild).Item(0)
				ds.Tables("familys").Rows(iChild).Item(10) = 0
			End If
			lBuilder = New OleDbCommandBuilder(da)
			da.Update(ds, "familys")
		Next

		ds.Clear()
		sql = "SELECT * FROM tbl_fam where famid "
		da = New OleDb.OleDbDataAdapter(sql, con)
		da.Fill(ds, "familys")

		y = ds.Tables("familys").Rows.Count
		For iChild As Integer = 0 To y - 1
			If ds.Tables("familys").Rows(iChild).Item(0) = g_StrFamIdsIma(CInt(CmbGrosaFamilyShowOrder.Text)) Then
				ds.Tables("familys").Rows(iChild).Item(10) = lKnownChildKeyID
			End If
			lBuilder = New OleDbCommandBuilder(da)
			da.Update(ds, "familys")
		Next

		If con.State = ConnectionState.Open Then
			con.Close()
		End If
	End Sub


	''' <summary>
	''' Refreshes the top form, including its view size only after the first or only family was
	''' added. It then shows the list buttons again and closes this frame through EndFrame.
	''' </summary>
	Private Sub CloseAndRefresh()
		If FormFocusFamily = "AddFirstFamily" Or FormFocusFamily = "AddOnlyFamily" Then
			frmTop.RefreshViewSize()
		End If
		frmTop.loadFamily()
		frmTop.BtnShowFamilyList.Visible = True
		frmTop.BtnShowUsersList.Visible = True
		EndFrame()
	End Sub
	''' <summary>
	''' A single-parent box clears the other parent's name and date, using the placeholder date. If
	''' both boxes are checked, the mother check runs last, so m_StrParentOneSet ends as "Mother"
	''' and both names are cleared. Unless msgStr already holds the acknowledged-duplicate value,
	''' the typed names go to g_ fields for the lookup.
	''' </summary>
	Private Sub CheckIfFamilyNameExistInAdd()
		If chkOneFather.Checked = True Then
			m_StrParentOneSet = "Father"
			m_StrImaName = ""
			m_StrImaDate = "11/11/1111"
		End If
		If chkOneMother.Checked = True Then
			m_StrParentOneSet = "Mother"
			m_StrAbaName = ""
			m_StrAbaDate = "11/11/1111"
		End If
		If msgStr <> "FamilyAlreadyExistIKnow" Then
			g_StrAbaName = txtFatherName.Text
			g_StrImaName = txtMotherName.Text
			g_StrFamName = txtFamilyName.Text
			loadAllFamilyMainInfo()
		End If
	End Sub
	''' <summary>
	''' Same steps as the add version, except that the lookup goes through
	''' loadAllFamilyMainInfoById.
	''' </summary>
	Private Sub CheckIfFamilyNameExistInEdit()
		If chkOneFather.Checked = True Then
			m_StrParentOneSet = "Father"
			m_StrImaName = ""
			m_StrImaDate = "11/11/1111"
		End If
		If chkOneMother.Checked = True Then
			m_StrParentOneSet = "Mother"
			m_StrAbaName = ""
			m_StrAbaDate = "11/11/1111"
		End If
		If msgStr <> "FamilyAlreadyExistIKnow" Then
			g_StrAbaName = txtFatherName.Text
			g_StrImaName = txtMotherName.Text
			g_StrFamName = txtFamilyName.Text
			loadAllFamilyMainInfoById()
		End If
	End Sub
	Private Sub SaveTheChildInfo()

		' ListBox1.Text must hold a number here, or CInt throws.
		For iChild = 1 To CInt(Me.ListBox1.Text)
			If FamUserNumEdit > 20 And FormFocusFamily = "AddFamily" Then
				' For a new family built around an existing user whose number is a parent slot (21
				' or 22), that user fills child slot iCheck instead of a new record being created.
				If iChild = iCheck Then
					If FamUserNumEdit = 21 Then  ' The FamUserNumEdit will hold the religion order of the found family the father in Table
						GoTo FirstSavingChangeChildInTheNewFamily
					Else
						If FamUserNumEdit = 22 Then  ' The FamUserNumEdit will hold the religion order of the found family the mother in Table
							GoTo SecondSavingChangeChildInTheNewFamily  'Will work for first family child on order 0 the mother
						End If
					End If
				End If

			End If

			'הילד הנוסף
			u_StrFName = arrTxtName(iChild).Text
			u_StrBurnD = CDate("11/11/1111")

			'check for date with & without 00
			u_StrDSize = "0"
			' CheckDatesWith00 takes its input through these two fields. Its result comes back in
			' CheckDatesWith00DateNeedUpdate, u_StrDSizeS and DateCultureStrDate. Without an
			' update, the placeholder date and size "0" are kept.
			CheckDatesWith00DateOnStr = m_StrUsersDate(iChild)
			CheckDatesWith00DateOnTxt = arrTxtDate(iChild).Text
			CheckDatesWith00()
			If CheckDatesWith00DateNeedUpdate = True Then
				u_StrDSize = u_StrDSizeS
				u_StrBurnD = DateCultureStrDate
				lblChildDateSyntaxOk(iChild) = True
			End If

			' Sets 2 when neither option is checked, 1 for arrOptBen and 0 for arrOptBat. If both
			' are checked, arrOptBat wins because it is tested last.
			u_StrMin = 2
			If arrOptBen(iChild).Checked = True Then
				u_StrMin = 1
			End If
			If arrOptBat(iChild).Checked = True Then
				u_StrMin = 0
			End If
			u_StrAbaName = txtFatherName.Text
			u_StrImaName = txtMotherName.Text
			u_StrBfamName = txtFamilyName.Text
			u_StrOfamName = ""
			SaveUsersAddNewFamilyInfo()
			' The id of the user just created is read back from u_StrUserId. A new link carries 0
			' as its loaded family id.
			f_StrFamId = m_StrFamId
			f_StrUserId = u_StrUserId
			f_StrUserNum = iChild
			f_strLoadUserFamid = 0
			GoTo AfterSavingChangeChildInTheNewFamily
' Reloads the existing user into the u_ fields and fills blank parent names from the form.
' UpdateFamilyUsersId then runs with the user's old number and m_StrFamId. After that, the f_
' fields are reset to slot iCheck and loadedFamId for the SaveFamilyUsersId call at the loop end.
FirstSavingChangeChildInTheNewFamily:  '
			u_StrUserId = FamUserIdEdit
			loadUserInfo()
			If u_StrAbaName = "" Then
				u_StrAbaName = txtFatherName.Text
			End If
			If u_StrImaName = "" Then
				u_StrImaName = txtMotherName.Text
			End If
			' A stored date is kept. The placeholder is replaced by the typed text, unless the
			' mask is blank in either separator style, as for the mother below.
			If u_StrBurnD = CDate("11/11/1111") Then
				If arrTxtDate(iCheck).Text <> "  /  /" And arrTxtDate(iCheck).Text <> "  -  -" Then
					u_StrBurnD = arrTxtDate(iCheck).Text
				End If
			End If
			u_StrBfamName = u_StrBfamName
			u_StrOfamName = ""
			u_StrMin = 1
			updateUserInfo()
			f_StrUserId = FamUserIdEdit
			f_StrUserNum = FamUserNumEdit
			f_strLoadUserFamid = m_StrFamId
			UpdateFamilyUsersId()
			f_StrFamId = m_StrFamId
			f_StrUserNum = iCheck
			f_strLoadUserFamid = loadedFamId
			GoTo AfterSavingChangeChildInTheNewFamily
' Same relinking as the path above, but u_StrMin is 0 and u_StrOfamName takes the form's family
' name.
SecondSavingChangeChildInTheNewFamily:  '
			u_StrUserId = FamUserIdEdit
			loadUserInfo()
			If u_StrAbaName = "" Then
				u_StrAbaName = txtFatherName.Text
			End If
			If u_StrImaName = "" Then
				u_StrImaName = txtMotherName.Text
			End If
			If u_StrBurnD = CDate("11/11/1111") Then
				If arrTxtDate(iCheck).Text = "  /  /" Then
				Else
					If arrTxtDate(iCheck).Text = "  -  -" Then
					Else
						u_StrBurnD = arrTxtDate(iCheck).Text
					End If
				End If

			End If
			u_StrBfamName = u_StrBfamName
			u_StrOfamName = txtFamilyName.Text
			u_StrMin = 0
			updateUserInfo()
			f_StrUserId = FamUserIdEdit
			f_StrUserNum = FamUserNumEdit
			f_strLoadUserFamid = m_StrFamId
			UpdateFamilyUsersId()
			f_StrFamId = m_StrFamId
			f_StrUserNum = iCheck
			f_strLoadUserFamid = loadedFamId
AfterSavingChangeChildInTheNewFamily:
			' All three paths meet here, and SaveFamilyUsersId uses whichever f_ values the path
			' left behind.
			SaveFamilyUsersId()

		Next
	End Sub

	Private Sub SaveTheParentsInfo()

		For iFather = 21 To 22
			' The slot of the absent parent in a single-parent family is skipped by falling
			' through to the loop end.
			If iFather = 22 And m_StrParentOneSet = "Father" Then
			Else
				If iFather = 21 And m_StrParentOneSet = "Mother" Then
				Else
					' When an existing child-numbered user is added to a new family,
					' FamUserMinEditTmp 1 sends that user to the father slot and 0 sends them to
					' the mother slot.
					If FamUserNumEdit < 21 And FormFocusFamily = "AddFamily" Then
						If iFather = 21 And FamUserMinEditTmp = 1 Then
							GoTo FirstSavingChangeFatherOrMotherInTheNewFamily
						Else
							If iFather = 22 And FamUserMinEditTmp = 0 Then
								GoTo SecondSavingChangeFatherOrMotherInTheNewFamily  'Will work for first family child on order 0 the mother
							End If
						End If
					End If

					' VB's And binds tighter than Or, so this means (21 and 23) or (22 and 24).
					' Numbers 23 and 24 link the users already in m_StrUsersId(21) and
					' m_StrUsersId(22) directly, without saving a new user.
					If iFather = 21 And FamUserNumEdit = 23 Or iFather = 22 And FamUserNumEdit = 24 Then
						If FamUserNumEdit > 22 Then
							If FamUserNumEdit = 23 Then
								f_StrUserId = m_StrUsersId(21)
							End If
							If FamUserNumEdit = 24 Then
								f_StrUserId = m_StrUsersId(22)
							End If
							f_StrFamId = m_StrFamId
							f_StrUserNum = iFather
							f_strLoadUserFamid = loadedFamId
							GoTo SkipSaveUserNewFamily
						End If
					End If

					If iFather = 21 Then
						u_StrFName = txtFatherName.Text
						' A blank mask gives size "0". "00/00/1980" gives 11/11/1980 with size
						' "4". "00/05/1980" takes Mid(text, 4, 7) = "05/1980" and gives 11/05/1980
						' with size "6". Any other invalid text turns the box yellow and gives
						' size "1".
						If txtFatherDate.Text = "  /  /" Then
							u_StrBurnD = CDate("11/11/1111")
							u_StrDSize = "0"
						Else
							Dim s_StrDateDay, s_StrDateMonth As String
							s_StrDateDay = Mid(txtFatherDate.Text, 1, 2)
							s_StrDateMonth = Mid(txtFatherDate.Text, 4, 2)
							If IsDate(txtFatherDate.Text) = False Or txtFatherDate.MaskFull = False Then
								If s_StrDateDay = "00" And s_StrDateMonth = "00" AndAlso IsDate("11/11/" & Mid(txtFatherDate.Text, 7, 4)) = True Then 'User left types only the year in order to set the user
									txtFatherDate.BackColor = Color.AliceBlue
									u_StrBurnD = CDate("11/11/" & Mid(txtFatherDate.Text, 7, 4))
									u_StrDSize = "4"
								Else
									If s_StrDateDay = "00" AndAlso IsDate("11/" & Mid(txtFatherDate.Text, 4, 7)) = True Then
										txtFatherDate.BackColor = Color.AliceBlue
										u_StrBurnD = CDate("11/" & Mid(txtFatherDate.Text, 4, 7))
										u_StrDSize = "6"
									Else
										If txtFatherDate.Text <> "  /  /" Then
											txtFatherDate.BackColor = Color.Yellow
											u_StrBurnD = CDate("11/11/1111")
											u_StrDSize = "1"
										End If
									End If
								End If
							End If
						End If
						' A valid full date overrides the cases above. The father gets size "9"
						' here, while the mother gets "8" below.
						If IsDate(txtFatherDate.Text) And txtFatherDate.Text <> "11/11/1111" Then
							u_StrBurnD = txtFatherDate.Text
							u_StrDSize = "9"
						End If
						u_StrMin = 1
						u_StrOfamName = ""
					End If
					If iFather = 22 Then   '
						u_StrFName = txtMotherName.Text
						If txtMotherDate.Text = "  /  /" Then
							u_StrBurnD = CDate("11/11/1111")
							u_StrDSize = "0"
						Else
							Dim s_StrDateDay, s_StrDateMonth As String
							s_StrDateDay = Mid(txtMotherDate.Text, 1, 2)
							s_StrDateMonth = Mid(txtMotherDate.Text, 4, 2)
							If IsDate(txtMotherDate.Text) = False Or txtMotherDate.MaskFull = False Then
								If s_StrDateDay = "00" And s_StrDateMonth = "00" AndAlso IsDate("11/11/" & Mid(txtMotherDate.Text, 7, 4)) = True Then 'User left types only the year in order to set the user
									txtMotherDate.BackColor = Color.AliceBlue
									u_StrBurnD = CDate("11/11/" & Mid(txtMotherDate.Text, 7, 4))
									u_StrDSize = "4"
								ElseIf s_StrDateDay = "00" AndAlso IsDate("11/" & Mid(txtMotherDate.Text, 4, 7)) = True Then
									txtMotherDate.BackColor = Color.AliceBlue
									u_StrBurnD = CDate("11/" & Mid(txtMotherDate.Text, 4, 7))
									u_StrDSize = "6"
								Else
									If txtMotherDate.Text <> "  /  /" Then
										txtMotherDate.BackColor = Color.Yellow
										u_StrBurnD = CDate("11/11/1111")
										u_StrDSize = "1"
									End If
								End If
							End If
						End If
						If IsDate(txtMotherDate.Text) And txtMotherDate.Text <> "11/11/1111" Then
							u_StrBurnD = txtMotherDate.Text
							u_StrDSize = "8"
						End If
						u_StrMin = 0
						u_StrOfamName = txtOldFamilyName.Text
					End If
					' Always true inside this loop, so both parents reach
					' SaveUsersAddNewFamilyInfo with empty parent names and txtFamilyName as family
					' name.
					If iFather = 21 Or iFather = 22 Then
						u_StrAbaName = ""
						u_StrImaName = ""
						u_StrBfamName = txtFamilyName.Text
					End If
					' Creates the parent's user record and links it at slot 21 or 22, with 0 as
					' the loaded family id.
					SaveUsersAddNewFamilyInfo()
					f_StrFamId = m_StrFamId
					f_StrUserId = u_StrUserId
					f_StrUserNum = iFather
					f_strLoadUserFamid = CInt("0")
SkipSaveUserNewFamily:
					SaveFamilyUsersId()
					' Jumps past the relinking blocks, which are reached only through their
					' labels.
					GoTo AfterSavingChangeFatherOrMotherInTheNewFamily
' Reloads the existing user, fills a blank first name from the father box, updates the record and
' moves the old link through UpdateFamilyUsersId. It then links the user at slot iFather in
' loadedFamId.
FirstSavingChangeFatherOrMotherInTheNewFamily:  '
					u_StrUserId = FamUserIdEdit
					loadUserInfo()
					If u_StrFName = "" Then
						u_StrFName = txtFatherName.Text
					End If
					u_StrBfamName = u_StrBfamName
					u_StrOfamName = ""
					u_StrMin = 1
					updateUserInfo()
					f_StrUserId = FamUserIdEdit
					f_StrUserNum = FamUserNumEdit
					f_strLoadUserFamid = m_StrFamId
					UpdateFamilyUsersId()
					' Family/User Table
					f_StrFamId = m_StrFamId
					f_StrUserId = FamUserIdEdit
					f_StrUserNum = iFather
					f_strLoadUserFamid = loadedFamId
					SaveFamilyUsersId()
					GoTo AfterSavingChangeFatherOrMotherInTheNewFamily
' The mother version also resets both family names from the form.
SecondSavingChangeFatherOrMotherInTheNewFamily:  '
					u_StrUserId = FamUserIdEdit
					loadUserInfo()
					If u_StrFName = "" Then
						u_StrFName = txtMotherName.Text
					End If
					u_StrMin = 0
					u_StrBfamName = txtFamilyName.Text
					u_StrOfamName = txtOldFamilyName.Text
					updateUserInfo()
					f_StrUserId = FamUserIdEdit
					f_StrUserNum = FamUserNumEdit
					f_strLoadUserFamid = m_StrFamId
					UpdateFamilyUsersId()
					f_StrFamId = m_StrFamId
					f_StrUserId = FamUserIdEdit
					f_StrUserNum = iFather
					f_strLoadUserFamid = loadedFamId
					SaveFamilyUsersId()
				End If
			End If
AfterSavingChangeFatherOrMotherInTheNewFamily:
		Next
	End Sub

	Private Sub SaveTheFamilyInfo()

		' In the joining-word choice, " and " is used only when RBtnAnd is checked; any other
		' state gives the other word.
		m_StrAbaName = txtFatherName.Text
		If RBtnAnd.Checked = True Then
			m_strLang = " and "
		Else
			m_strLang = " ו"
		End If
		m_StrImaName = txtMotherName.Text
		m_StrFamName = txtFamilyName.Text
		m_StrImaFamName = txtOldFamilyName.Text
		m_StrShowBothFamName = ChkShowBothFam.Checked
		Dim s_StrDateDay, s_StrDateMonth As String
		s_StrDateDay = Mid(txtWedDate.Text, 1, 2)
		s_StrDateMonth = Mid(txtWedDate.Text, 4, 2)
		' Sorted as for the parents, except that a blank mask gives size "1" and a valid full date
		' gives "8".
		If IsDate(txtWedDate.Text) = False Or txtWedDate.MaskFull = False Then
			If s_StrDateDay = "00" And s_StrDateMonth = "00" AndAlso IsDate("11/11/" & Mid(txtWedDate.Text, 7, 4)) = True Then  'User left types only the year in order to set the user
				txtWedDate.BackColor = Color.AliceBlue
				m_StrWedDate = CDate("11/11/" & Mid(txtWedDate.Text, 7, 4))
				m_StrDSize = "4"
			ElseIf s_StrDateDay = "00" AndAlso IsDate("11/" & Mid(txtWedDate.Text, 4, 7)) = True Then
				txtWedDate.BackColor = Color.AliceBlue
				m_StrWedDate = CDate("11/" & Mid(txtWedDate.Text, 4, 7))
				m_StrDSize = "6"
			Else
				If txtWedDate.Text <> "  /  /" Then
					txtWedDate.BackColor = Color.Yellow
					m_StrWedDate = CDate("11/11/1111")
					m_StrDSize = "1"
				End If
				If txtWedDate.Text = "  /  /" Then
					m_StrWedDate = CDate("11/11/1111")
					m_StrDSize = "1"
				End If
			End If
		End If
		If IsDate(txtWedDate.Text) And txtWedDate.Text <> "11/11/1111" Then
			m_StrWedDate = txtWedDate.Text
			m_StrDSize = "8"
		End If
		m_StrWedDateHeb = txtHebWedDate.Text
		' A blank count becomes "0" so the CInt below can't fail.
		If ListBox1.Text = "" Then
			ListBox1.Text = "0"
		End If
		m_StrChildNum = CInt(ListBox1.Text)
		SaveFamilyInfo()

	End Sub
	''' <summary>
	''' Loads the same m_ fields without saving. The wedding date is rebuilt from the existing
	''' m_StrDSize instead of being sorted again, and only when the mask is full and
	''' lblWedDateSyntaxOk is set; otherwise the placeholder is used.
	''' </summary>
	Private Sub GetFamilyInfo()

		m_StrAbaName = txtFatherName.Text
		m_StrImaName = txtMotherName.Text
		m_StrFamName = txtFamilyName.Text
		m_StrImaFamName = txtOldFamilyName.Text
		m_StrAbaDate = txtFatherDate.Text
		m_StrImaDate = txtMotherDate.Text
		If txtWedDate.MaskFull = True And lblWedDateSyntaxOk = True Then
			If m_StrDSize = "4" Then
				m_StrWedDate = CDate("11/11/" & Mid(txtWedDate.Text, 7, 4))
			End If
			If m_StrDSize = "6" Then
				' With size "6", formats "s" and "sy" keep the first two characters and use month
				' 11, while "m" and "my" keep month and year as the parent code does.
				If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then
					m_StrWedDate = CDate(Mid(txtWedDate.Text, 1, 2) & "/11/" & Mid(txtWedDate.Text, 7, 4))
				End If
				If DateStrFormatM = "m" Or DateStrFormatM = "my" Then
					m_StrWedDate = CDate("11/" & Mid(txtWedDate.Text, 4, 7))
				End If
			End If
			If m_StrDSize = "8" Then
				m_StrWedDate = CDate(txtWedDate.Text)
			End If
		Else
			m_StrWedDate = CDate("11/11/1111")
		End If
		If ListBox1.Text = "" Then
			ListBox1.Text = 0
		End If
		m_StrChildNum = CInt(ListBox1.Text)
		m_StrShowBothFamName = ChkShowBothFam.Checked
		m_StrWedDateHeb = txtHebWedDate.Text
		' This tests RBtnVe, so when neither button is checked the word is " and ", unlike
		' SaveTheFamilyInfo.
		If RBtnVe.Checked = True Then
			m_strLang = " ו"
		Else
			m_strLang = " and "
		End If
	End Sub

	Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

	End Sub


	Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		' The button is enabled for any count other than "0", but nothing here disables it when
		' the count goes back to 0.
		If ListBox1.Text <> "0" Then
			BtnShowChild.Enabled = True
		End If
	End Sub
End Class
