' Applies the chosen color theme and interface language to the picture-browsing form. Every value
' comes from the shared varaiables module: three color integers and the language code aLang, plus
' the name shown in the title. setColor shades the form in three tiers. SetFormLang writes Hebrew
' or English captions, and LoadToolTip attaches matching tooltips to the copy and export buttons.
' Both language methods check aLang the same way, so a new language must be added to each.
Partial Public Class frm20Pics
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Color.FromArgb(Int32) unpacks a full 32-bit ARGB value. The stored integers must therefore
    ''' carry their alpha byte, or every control painted here shows as transparent.
    ''' </summary>
    Private Sub setColor()
        BtnBack.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnForward.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnRun.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnRelease.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnHome.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnPicUpdate.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnCopyPic.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnExportPP.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnCopy1PicsShrink.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnCopy1PicOriginal.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnCopyAllPicsShrink.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnCopyAllPicsOriginal.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnExport1PP.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnExportAllPP.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnExportAllPP20.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnBigger.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        BtnSmaller.BackColor = Color.FromArgb(varaiables.ColorSelectInt)

        ' The form itself takes the base color. The top strip, picture grid and big-picture panel
        ' take the High shade, and the control and edit panels take the Low shade, so containers
        ' stand apart from the buttons on them.
        Me.BackColor = Color.FromArgb(varaiables.ColorSelectInt)
        TlpTop.BackColor = Color.FromArgb(varaiables.ColorSelectIntHigh)
        Tbl20.BackColor = Color.FromArgb(varaiables.ColorSelectIntHigh)
        PnlBigPic.BackColor = Color.FromArgb(varaiables.ColorSelectIntHigh)
        tlpControl.BackColor = Color.FromArgb(varaiables.ColorSelectIntLow)
        TlpPicEdit.BackColor = Color.FromArgb(varaiables.ColorSelectIntLow)
    End Sub

    Private Sub SetFormLang()
        ' This is an exact, case-sensitive match. The two checks are separate Ifs, so any value
        ' other than "Heb" or "Eng" leaves the designer captions in place.
        If varaiables.aLang = "Heb" Then

            ' If famUserStr20Pics is Nothing, VB's & treats it as an empty string, so the title is
            ' just the prefix.
            Me.Text = "תמונות של " & varaiables.famUserStr20Pics
            BtnBack.Text = "חזור"
            btnForward.Text = "הבא"
            BtnRun.Text = "הרץ"
            BtnRelease.Text = "משוחרר"
            btnHome.Text = "בית"
            btnPicUpdate.Text = "עדכן"
            BtnCopyPic.Text = "העתק תמונה"
            BtnExportPP.Text = "ייצוא מצגת"

            LblPicTitle.Text = "כותרת"
            lblPicDescribe.Text = "תאור"
            LblPicDate.Text = "תאריך"
            lblPicAge.Text = "גיל"
            LblPicPeriod.Text = "תקופה"
            ChkPicDef.Text = "תמונה ראשית"
            lblSubject1.Text = "נושא 1"
            lblSubject2.Text = "נושא 2"
            lblSubject3.Text = "נושא 3"
            lblTimeSet.Text = "תזמון"
            LblSkeep20.Text = "דלג"
            lblChoosePpOption.Text = "בחר באחת מהאפשרויות"
            ' Both option prompts share one text. The copy buttons below come in pairs with
            ' identical captions, and only lblCopyPicOriginal and lblCopyPicShrink tell the pairs
            ' apart.
            lblChooseCopyPicOption.Text = "בחר באחת מהאפשרויות"
            lblCopyPicOriginal.Text = "תמונות מקוריות"
            lblCopyPicShrink.Text = "תמונות מכווצות"
            BtnCopy1PicsShrink.Text = "העתק תמונה נוכחית"
            BtnCopy1PicOriginal.Text = "העתק תמונה נוכחית"
            BtnCopyAllPicsShrink.Text = "העתק את כל התמונות"
            BtnCopyAllPicsOriginal.Text = "העתק את כל התמונות"
            lblPPsAllPics.Text = "כל התמונות"
            BtnExport1PP.Text = "תמונה נוכחית למצגת"
            BtnExportAllPP.Text = "כל תמונה בדף נפרד"
            BtnExportAllPP20.Text = "20 תמונות בדף"
            ' vbNewLine splits the wait message over two lines, so LblWait needs room for both.
            LblWait.Text = "...מטעין תמונות" & vbNewLine & "...אנא המתן"
        End If
        If varaiables.aLang = "Eng" Then

            ' The English branch must set the same controls as the Hebrew one. A control left out
            ' keeps whichever caption was set last.
            Me.Text = "Pictures of " & varaiables.famUserStr20Pics
            BtnBack.Text = "Back"
            btnForward.Text = "Next"
            BtnRun.Text = "Run"
            BtnRelease.Text = "Release"
            btnHome.Text = "Home"
            BtnPicUpdate.Text = "Update"
            BtnCopyPic.Text = "Copy Picture"
            BtnExportPP.Text = "Export to PP"

            LblPicTitle.Text = "Title"
            lblPicDescribe.Text = "Describe"
            LblPicDate.Text = "Date"
            lblPicAge.Text = "Age"
            LblPicPeriod.Text = "Period"
            ChkPicDef.Text = "Main Picture"
            lblSubject1.Text = "Subject 1"
            lblSubject2.Text = "Subject 2"
            lblSubject3.Text = "Subject 3"
            lblTimeSet.Text = "Timing"
            LblSkeep20.Text = "Skip"
            lblChoosePpOption.Text = "Choose One Option"
            lblChooseCopyPicOption.Text = "Choose One Option"
            lblCopyPicOriginal.Text = "Original Pictures"
            lblCopyPicShrink.Text = "Shrink Pictures"
            BtnCopy1PicsShrink.Text = "Copy Current Picture"
            BtnCopy1PicOriginal.Text = "Copy Current Picture"
            BtnCopyAllPicsShrink.Text = "Copy All Pictures"
            BtnCopyAllPicsOriginal.Text = "Copy All Pictures"
            lblPPsAllPics.Text = "All Pictures"
            BtnExport1PP.Text = "Current Pic to PowerPoint"
            BtnExportAllPP.Text = "1 in a Page"
            BtnExportAllPP20.Text = "20 in a Page"
            LblWait.Text = "Loading..." & vbNewLine & "Please wait..."
        End If
    End Sub

    ''' <summary>
    ''' Only BtnCopyPic and BtnExportPP get tooltips. SetToolTip replaces any earlier text for the
    ''' same control, so calling this again after a language change overwrites the old tips instead
    ''' of stacking them.
    ''' </summary>
    Private Sub LoadToolTip()
        If varaiables.aLang = "Heb" Then
            'toolTip for Hebrew
            ToolTip1.SetToolTip(BtnCopyPic, "מעתיק לתיקיה את התמונה המוצגת")
            ToolTip1.SetToolTip(BtnExportPP, "ייצא את התמונה הנוכחית למצגת")
        End If


        ' This uses the same exact codes as SetFormLang. An unrecognized language leaves both
        ' buttons without tooltips, unless tooltips were set earlier.
        If varaiables.aLang = "Eng" Then
            'toolTip for english
            ToolTip1.SetToolTip(BtnCopyPic, "Copy the Current Picture to a Folder")
            ToolTip1.SetToolTip(BtnExportPP, "Export Current Picture to PowerPoint")
        End If
    End Sub


End Class
