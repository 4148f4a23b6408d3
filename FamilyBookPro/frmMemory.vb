' Shows a memorial window whose content depends on the loaded family id. Load sizes and centers
' the form and pauses the music player and frmTop's actions, then whoIS picks which
' TableLayoutPanel to fill and show and sets the title. Each *Info routine loads labels, pictures
' and media for its panel, resolving pictures through the shared varaiables.findIfPicExistStr
' field and findIfPicExist. The NomiInfo panel runs a timer-driven slideshow that draws file stems
' from three random pickers through the shared PicStr field, and its buttons switch between that
' slideshow, videos and local HTML pages. The home and close buttons shown all call CloseFrm,
' which undoes what Load paused.
Imports System.IO
Imports System.Runtime.InteropServices.Marshal

Public Class frmMemory
    ''' <summary>
    ''' Position within the eight-tick slideshow cycle in TmrNomi_Tick: values 1 to 7 each refresh
    ''' one picture box, 8 is an idle tick, and the reset branch sets it to -3 to hold a pause.
    ''' </summary>
    Private snia As Integer
    ''' <summary>
    ''' Count of completed slideshow cycles; when it reaches 4, the tick handler shows one picture
    ''' in five boxes and resets it to 0.
    ''' </summary>
    Private sniaCount As Integer
    ''' <summary>
    ''' Ticks seen by TmrMeir_Tick; the first tick is skipped so the player has time to start before
    ''' its state is checked.
    ''' </summary>
    Private sniaMeir As Integer
    ''' <summary>
    ''' Output of GetRandomH, GetRandomM and GetRandomL: a file name stem that the slideshow turns
    ''' into FBPicFolderLocation\stem.jpg. It must be read right after a picker runs, since the next
    ''' picker overwrites it.
    ''' </summary>
    Private PicStr As String
    ''' <summary>
    ''' Mode of the HaimInfo panel: "Vid" while the video is the main view, "say" after BtnHaimWords
    ''' opened the HTML page; PicHaimSmall_MouseLeave resumes the video only in "Vid" mode.
    ''' </summary>
    Private HaimUp As String
    ''' <summary>
    ''' Pauses the mp3 player and frmTop's actions before showing, which CloseFrm later reverses.
    ''' The form takes 95% of screen height and 93.75% of width, so HReso 1080 and WReso 1920 give
    ''' 1026 by 1800.
    ''' </summary>
    Private Sub frmMemory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMp3.Mp3Pause()
        System.Windows.Forms.Application.DoEvents()
        frmTop.StopAllFrmTopAction()
        Me.Height = varaiables.HReso * 9.5 / 10
        Me.Width = varaiables.WReso * 7.5 / 8
        ' Centering uses ClientSize rather than the outer Height and Width, so the offset is half
        ' of the screen size minus the client area.
        Me.Top = (varaiables.HReso - Me.ClientSize.Height) / 2
        Me.Left = (varaiables.WReso - Me.ClientSize.Width) / 2
        SetFormLang()
        whoIS()
    End Sub

    Private Sub SetFormLang()

    End Sub
    ''' <summary>
    ''' Dispatches on loadedFamId; the outer test only lets listed ids through, and ShowNomi forces
    ''' NomiInfo for any id. The inner checks are independent Ifs, so with ShowNomi set and id 118,
    ''' both meirInfo and NomiInfo run, both panels are docked to fill and made visible, and the
    ''' title ends up as NomiInfo's because it runs second. Ids 47 and 55 only set the title and
    ''' show no panel.
    ''' </summary>
    Private Sub whoIS()
        If varaiables.loadedFamId = 118 Or varaiables.loadedFamId = 5 Or varaiables.loadedFamId = 91 Or varaiables.loadedFamId = 73 Or varaiables.loadedFamId = 47 Or varaiables.loadedFamId = 12 Or varaiables.loadedFamId = 55 Or (varaiables.ShowNomi = True) Then
            If varaiables.loadedFamId = 118 Then
                meirInfo()
            End If
            ' ShowNomi is cleared again in CloseFrm, so it forces this panel only for the opening
            ' that set it.
            If varaiables.loadedFamId = 5 Or (varaiables.ShowNomi = True) Then
                NomiInfo()
            End If
            If varaiables.loadedFamId = 91 Then
                RevitalInfo()
            End If
            If varaiables.loadedFamId = 47 Then
                Me.Text = "לזכרו של בנימין"
            End If
            If varaiables.loadedFamId = 73 Then
                YossiInfo()
            End If

            If varaiables.loadedFamId = 12 Then
                HaimInfo()
            End If
            If varaiables.loadedFamId = 55 Then
                Me.Text = "לזכרה של תמר"
            End If
        End If
    End Sub
    Private Sub YossiInfo()
        ' Shows this panel docked to fill the form and sets the title; no media is loaded for it.
        TlpYossi.Dock = DockStyle.Fill
        TlpYossi.Visible = True
        Me.Text = "לזכרו של עמית"
    End Sub
    Private Sub RevitalInfo()
        TlpBarasi.Dock = DockStyle.Fill
        TlpBarasi.Visible = True
        Me.Text = "לזכרה של הדס"
        lblinforevital3.Text = vbNewLine + "נרצחה בפיגוע חבלני בקפיטריה שבאוניברסיטה בירושלים" + vbNewLine + "היתה בת 27 במותה"
        ' The candidate path is written to the shared findIfPicExistStr, findIfPicExist is called,
        ' and the picture box loads whatever value that field holds afterwards, so these three
        ' steps must stay in this order.
        varaiables.findIfPicExistStr = varaiables.FBPicFolderLocation + "\friedmanhadas.JPG"
        varaiables.findIfPicExist()
        PicRevital.ImageLocation = varaiables.findIfPicExistStr
        PicRevital.SizeMode = PictureBoxSizeMode.StretchImage
        PicRevital.BorderStyle = BorderStyle.FixedSingle
    End Sub
    ''' <summary>
    ''' PicHaim and PicHaimSmall get the same image. PicHaim is docked to fill and is shown by
    ''' MouseEnter on PicHaimSmall and hidden again by MouseLeave. The video is assigned only when
    ''' its file exists, but HaimUp is set to "Vid" either way.
    ''' </summary>
    Private Sub HaimInfo()
        tlpHaim.Dock = DockStyle.Fill
        tlpHaim.Visible = True
        Me.Text = "לזכרו של אליהו"
        lblHaim.Text = "לזכרו של אליהו שמעוני בן שרה ואהרון" + vbNewLine + "נפטר בטרם עת, בן 64 במותו"
        PicHaim.SizeMode = PictureBoxSizeMode.StretchImage
        PicHaim.BorderStyle = BorderStyle.FixedSingle
        PicHaimSmall.SizeMode = PictureBoxSizeMode.StretchImage
        PicHaimSmall.BorderStyle = BorderStyle.FixedSingle
        varaiables.findIfPicExistStr = varaiables.FBPicFolderLocation + "\FB-14052015-123516PM-1-DodEliyahuYear2.JPG"
        varaiables.findIfPicExist()
        PicHaim.ImageLocation = varaiables.findIfPicExistStr
        PicHaimSmall.ImageLocation = varaiables.findIfPicExistStr
        PicHaim.Dock = DockStyle.Fill

        ' The video comes from FBVidFolderLocation, while the picture above comes from
        ' FBPicFolderLocation.
        Dim vidHaim As String = varaiables.FBVidFolderLocation + "\MemoryOfDodEliyahuYear.mpg"
        If IO.File.Exists(vidHaim) Then
            MPlayerHaim.URL = vidHaim
            MPlayerHaim.Dock = DockStyle.Fill
        End If
        HaimUp = "Vid"
    End Sub
    ''' <summary>
    ''' Loads the song into MPlayerNomiVid if the file is present, lays out the picture grid, video
    ''' player and browser, and starts TmrNomi at one tick per second to drive the slideshow.
    ''' </summary>
    Private Sub NomiInfo()
        TlpNomi.Dock = DockStyle.Fill
        TlpNomi.Visible = True
        Me.Text = "לזכרו של רינה"
        lblNomi.Text = "לזכרה של רינה מזרחי בת זהבה ושלמה" + vbNewLine + "בת 30 במותה"
        Dim sound As String = varaiables.FBMyFamilyFilesLocation + "\sounds\rinasong.mp3"
        If IO.File.Exists(sound) Then
            MPlayerNomiVid.URL = sound
        End If
        TlpPics.Dock = DockStyle.Fill
        ' The player is sized to PnlNomiContent and then docked to fill, and the browser also
        ' fills, so whichever of the three views is made visible covers the same area.
        MPlayerNomiVid.Width = PnlNomiContent.Width
        MPlayerNomiVid.Height = PnlNomiContent.Height
        MPlayerNomiVid.Dock = DockStyle.Fill
        WebBrowserNomi.Dock = DockStyle.Fill
        TmrNomi.Interval = 1000
        TmrNomi.Enabled = True
    End Sub
    ''' <summary>
    ''' Shows the panel, text and picture, starts TmrMeir, then queues the first song; TmrMeir_Tick
    ''' later switches to a second file once this one has stopped.
    ''' </summary>
    Private Sub meirInfo()
        TlpMeir.Dock = DockStyle.Fill
        TlpMeir.Visible = True
        Me.Text = "לזכרו של נחום"
        lblMeirInfo.Text = vbNewLine + "משפחתו, חבריו ומכריו מספרים עליו" + vbNewLine + "כי איש צדיק ועניו היה." + vbNewLine +
        vbNewLine + "חי בבני ברק עם משפחתו בצניעות ובאמונה." + vbNewLine + vbNewLine +
        "שלושה חודשים לפני שנפטר, החל להקיא תכופות." + vbNewLine + "בבדיקה התגלה כי הוא חולה בסרטן הלבלב." + vbNewLine + "המחלה התגלתה כשהיא בשלבים מתקדמים." + vbNewLine +
        "נחום אובחן כחולה סופני." + vbNewLine + vbNewLine + "ב- 19.10.05 תמו ייסוריו." + vbNewLine +
        "במשך כל הזמן הזה, דאג לחזק את מקורביו." + vbNewLine + vbNewLine + "נחום נפטר בחול המועד סוכות. מספר ימים לפני שמחת-תורה." + vbNewLine +
        "בתקופה זו אסור להתאבל ואף מצווה לשמוח." + vbNewLine + "בשל כך לא פורסמה הידיעה על מותו," + vbNewLine +
        "ולא ניתלו מודעות אבל." + vbNewLine + "זאת כדי שלא להעציב את הכלל." + vbNewLine + vbNewLine +
        "למרות זאת היגיעו ללוותו בדרכו האחרונה מאות אנשים." + vbNewLine + vbNewLine + "נטמן בבית הקברות ירקונים." + vbNewLine
        ' This picture is taken from FBMyFamilyFilesLocation\pictures, not from
        ' FBPicFolderLocation as the other panels do.
        varaiables.findIfPicExistStr = varaiables.FBMyFamilyFilesLocation + "\pictures\nahumbarkai.jpg"
        varaiables.findIfPicExist()
        PicMeir.ImageLocation = varaiables.findIfPicExistStr
        PicMeir.Dock = DockStyle.Fill
        ' The timer starts before play is requested, and its handler ignores its first tick, so
        ' the player is not seen as stopped before it has begun.
        TmrMeir.Enabled = True
        Application.DoEvents()
        Dim song As String = varaiables.FBMyFamilyFilesLocation + "\sounds\power.mp3"
        If IO.File.Exists(song) Then
            MplayerMeir.URL = song
        End If
        MplayerMeir.Ctlcontrols.play()
    End Sub

    Private Sub lblHaim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHaim.Click

    End Sub

    Private Sub BtnHaimHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHaimHome.Click
        CloseFrm()
    End Sub
    ''' <summary>
    ''' Undoes Load: it re-enables frmTop's actions, clears ShowNomi so the next opening dispatches
    ''' on the family id alone, closes and disposes this form, brings frmTop forward and resumes the
    ''' mp3 player.
    ''' </summary>
    Private Sub CloseFrm()
        frmTop.TmrActionEnable()
        varaiables.ShowNomi = False
        Me.Close()
        Me.Dispose()
        frmTop.BringToFront()
        frmMp3.Mp3Play()
    End Sub

    Private Sub PicHaimSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicHaimSmall.Click

    End Sub

    ''' <summary>
    ''' Hovering the small picture shows the large copy over the panel and pauses the video so it
    ''' does not play behind it.
    ''' </summary>
    Private Sub PicHaimSmall_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicHaimSmall.MouseEnter
        PicHaim.Visible = True
        MPlayerHaim.Ctlcontrols.pause()
    End Sub

    ''' <summary>
    ''' Leaving resumes the video only in "Vid" mode; after BtnHaimWords has set "say", the HTML
    ''' page stays up and the video stays paused.
    ''' </summary>
    Private Sub PicHaimSmall_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicHaimSmall.MouseLeave
        If HaimUp = "Vid" Then
            MPlayerHaim.Ctlcontrols.play()
        End If
        PicHaim.Visible = False

    End Sub

    Private Sub PicHaimSmall_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicHaimSmall.MouseMove

    End Sub

    Private Sub BtnNomiHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNomiHome.Click
        CloseFrm()
    End Sub

    Private Sub BtnHaimWords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHaimWords.Click
        ' "say" mode stops a hover-leave from restarting the video, which is paused below while
        ' the page is shown.
        HaimUp = "say"
        With WebHaim
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\dearDodEliyahu.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        MPlayerHaim.Ctlcontrols.pause()
    End Sub

    Private Sub WebHaim_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebHaim.DocumentCompleted

    End Sub

    ''' <summary>
    ''' Loads this video only if its file exists; ShowVid runs regardless, so when the file is
    ''' missing, the player is shown with whatever URL it already held.
    ''' </summary>
    Private Sub BtnNomiVid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNomiVid1.Click
        Dim sound As String = varaiables.FBVidFolderLocation + "\rinamusic.mpg"
        If IO.File.Exists(sound) Then
            MPlayerNomiVid.URL = sound
            MPlayerNomiVid.Width = PnlNomiContent.Width
            MPlayerNomiVid.Height = PnlNomiContent.Height
            MPlayerNomiVid.Dock = DockStyle.Fill
        End If
        ShowVid()
    End Sub
    ''' <summary>
    ''' Hides the slideshow and the browser and stops TmrNomi, so no picture changes happen while
    ''' the video is visible; the player URL is kept.
    ''' </summary>
    Private Sub ShowVid()
        TlpPics.Visible = False
        WebBrowserNomi.Visible = False
        MPlayerNomiVid.Visible = True
        TmrNomi.Enabled = False
    End Sub

    Private Sub BtnNomiVid2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNomiVid2.Click
        Dim sound As String = varaiables.FBVidFolderLocation + "\rina.mpg"
        If IO.File.Exists(sound) Then
            MPlayerNomiVid.URL = sound
        End If
        ShowVid()
    End Sub

    Private Sub BtnNomiVid3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNomiVid3.Click
        Dim sound As String = varaiables.FBVidFolderLocation + "\rina_speak.mpg"
        If IO.File.Exists(sound) Then
            MPlayerNomiVid.URL = sound
        End If
        ShowVid()
    End Sub

    ''' <summary>
    ''' Each of the ten web buttons navigates the browser to a different local page under
    ''' FBMyFamilyFilesLocation\html and then calls ShowNomiWeb.
    ''' </summary>
    Private Sub BtnWebNomi1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebNomi1.Click
        With WebBrowserNomi
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\head.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        ShowNomiWeb()
    End Sub
    ''' <summary>
    ''' Hides the other views, clears the player URL so the loaded song or video is dropped and
    ''' nothing keeps playing behind the page, and stops the slideshow timer.
    ''' </summary>
    Private Sub ShowNomiWeb()
        TlpPics.Visible = False
        WebBrowserNomi.Visible = True
        MPlayerNomiVid.Visible = False
        MPlayerNomiVid.URL = ""
        TmrNomi.Enabled = False
    End Sub

    Private Sub BtnWebNomi2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebNomi2.Click
        With WebBrowserNomi
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\jra.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        ShowNomiWeb()
    End Sub

    Private Sub BtnWebNomi3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebNomi3.Click
        With WebBrowserNomi
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\story1.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        ShowNomiWeb()
    End Sub

    Private Sub BtnWebNomi4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebNomi4.Click
        With WebBrowserNomi
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\story2.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        ShowNomiWeb()
    End Sub

    Private Sub BtnWebNomi5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebNomi5.Click
        With WebBrowserNomi
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\story3.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        ShowNomiWeb()
    End Sub

    Private Sub BtnWebNomi6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebNomi6.Click
        With WebBrowserNomi
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\cause.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        ShowNomiWeb()
    End Sub

    Private Sub BtnWebNomi7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebNomi7.Click
        With WebBrowserNomi
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\common.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        ShowNomiWeb()
    End Sub

    Private Sub BtnWebNomi8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebNomi8.Click
        With WebBrowserNomi
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\symptoms.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        ShowNomiWeb()
    End Sub

    Private Sub BtnWebNomi9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebNomi9.Click
        With WebBrowserNomi
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\risks.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        ShowNomiWeb()
    End Sub

    Private Sub BtnWebNomi10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWebNomi10.Click
        With WebBrowserNomi
            .Navigate(varaiables.FBMyFamilyFilesLocation + "\html\future.htm")
            .Dock = DockStyle.Fill
            .Visible = True
        End With
        ShowNomiWeb()
    End Sub

    Private Sub PicNomiM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNomiM.Click

    End Sub
    ''' <summary>
    ''' Randomize reseeds from the system timer on each call. Int(Rnd() * 38) + 1 then gives 1 to 38
    ''' because Rnd returns a value in [0, 1); for example, Rnd 0.5 gives Int(19) + 1 = 20. Each
    ''' value maps to one stem in PicStr, so every stem has an equal chance.
    ''' </summary>
    Private Sub GetRandomH()
        Randomize()
        Dim x As Integer
        x = Int(Rnd() * 38) + 1
        If x = 1 Then
            PicStr = "rina5001"
        End If
        If x = 2 Then
            PicStr = "rina500"
        End If
        If x = 3 Then
            PicStr = "rina121"
        End If
        If x = 4 Then
            PicStr = "rina120"
        End If
        If x = 5 Then
            PicStr = "rina255"
        End If
        If x = 6 Then
            PicStr = "rina213"
        End If
        If x = 7 Then
            PicStr = "rina214"
        End If
        If x = 8 Then
            PicStr = "rina211"
        End If
        If x = 9 Then
            PicStr = "rina212"
        End If
        If x = 10 Then
            PicStr = "rina1000"
        End If
        If x = 11 Then
            PicStr = "rina106"
        End If
        If x = 12 Then
            PicStr = "rina107"
        End If
        If x = 13 Then
            PicStr = "rina108"
        End If
        If x = 14 Then
            PicStr = "rina110"
        End If
        If x = 15 Then
            PicStr = "rina102"
        End If
        If x = 16 Then
            PicStr = "rina103"
        End If
        If x = 17 Then
            PicStr = "rina100"
        End If
        If x = 18 Then
            PicStr = "rinagil22"
        End If
        If x = 19 Then
            PicStr = "rina55"
        End If
        If x = 20 Then
            PicStr = "rina48"
        End If
        If x = 21 Then
            PicStr = "rina49"
        End If
        If x = 22 Then
            PicStr = "rina50"
        End If
        If x = 23 Then
            PicStr = "rina51"
        End If
        If x = 24 Then
            PicStr = "rina52"
        End If
        If x = 25 Then
            PicStr = "rina47"
        End If
        If x = 26 Then
            PicStr = "rina45"
        End If

        If x = 27 Then
            PicStr = "rina322"
        End If
        If x = 28 Then
            PicStr = "rina30"
        End If
        If x = 29 Then
            PicStr = "rinaclose"
        End If
        If x = 30 Then
            PicStr = "rinaporim"
        End If
        If x = 31 Then
            PicStr = "rinagil2"
        End If
        If x = 32 Then
            PicStr = "rinastand"
        End If
        If x = 33 Then
            PicStr = "rina1"
        End If
        If x = 34 Then
            PicStr = "rinabefore"
        End If
        If x = 35 Then
            PicStr = "rinagil"
        End If
        If x = 36 Then
            PicStr = "rina1010017"
        End If
        If x = 37 Then
            PicStr = "rinapool1"
        End If
        If x = 38 Then
            PicStr = "rinazrif6"
        End If
    End Sub

    ''' <summary>
    ''' Uses the same scheme over 1 to 19, and every stem here also appears in GetRandomH's list;
    ''' for example, Rnd 0.99 gives Int(18.81) + 1 = 19.
    ''' </summary>
    Private Sub GetRandomM()
        Randomize()
        Dim x As Integer
        x = Int(Rnd() * 19) + 1
        If x = 1 Then
            PicStr = "rina1010017"
        End If
        If x = 2 Then
            PicStr = "rina1"
        End If
        If x = 3 Then
            PicStr = "rinagil2"
        End If
        If x = 4 Then
            PicStr = "rinastand"
        End If
        If x = 5 Then
            PicStr = "rinaclose"
        End If
        If x = 6 Then
            PicStr = "rina47"
        End If
        If x = 7 Then
            PicStr = "rina50"
        End If
        If x = 8 Then
            PicStr = "rina48"
        End If
        If x = 9 Then
            PicStr = "rinagil22"
        End If
        If x = 10 Then
            PicStr = "rina107"
        End If
        If x = 11 Then
            PicStr = "rina1000"
        End If
        If x = 12 Then
            PicStr = "rina213"
        End If
        If x = 13 Then
            PicStr = "rina214"
        End If
        If x = 14 Then
            PicStr = "rina211"
        End If
        If x = 15 Then
            PicStr = "rina212"
        End If
        If x = 16 Then
            PicStr = "rina5001"
        End If
        If x = 17 Then
            PicStr = "rina500"
        End If
        If x = 18 Then
            PicStr = "rina121"
        End If
        If x = 19 Then
            PicStr = "rina120"
        End If
    End Sub
    ''' <summary>
    ''' Uses the same scheme over 1 to 5, with stems that appear in neither of the other two lists;
    ''' the slideshow uses it only for the second box of each side column.
    ''' </summary>
    Private Sub GetRandomL()
        Randomize()
        Dim x As Integer
        x = Int(Rnd() * 5) + 1
        If x = 1 Then
            PicStr = "rina115"
        End If
        If x = 2 Then
            PicStr = "rinapool5"
        End If
        If x = 3 Then
            PicStr = "rinapoolgil"
        End If
        If x = 4 Then
            PicStr = "rina117"
        End If
        If x = 5 Then
            PicStr = "rina16"
        End If

    End Sub
    ''' <summary>
    ''' At 1000 ms per tick, ticks 1 to 7 fill PicNomiM, R1, R2, R3, L1, L2 and L3 in turn, and tick
    ''' 8 changes nothing. Tick 9 resets snia to 0, increments sniaCount and starts the next cycle
    ''' at 1. On tick 33, where sniaCount reaches 4, the Else branch runs instead.
    ''' </summary>
    Private Sub TmrNomi_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrNomi.Tick
        If snia > 7 Then
            snia = 0
            sniaCount = sniaCount + 1
        End If
        snia = snia + 1
        If sniaCount < 4 Then


            If snia = 1 Then
                GetRandomM()
                varaiables.findIfPicExistStr = varaiables.FBPicFolderLocation + "\" + PicStr + ".jpg"
                varaiables.findIfPicExist()
                PicNomiM.ImageLocation = varaiables.findIfPicExistStr
            End If
            If snia = 2 Then
                GetRandomH()
                varaiables.findIfPicExistStr = varaiables.FBPicFolderLocation + "\" + PicStr + ".jpg"
                varaiables.findIfPicExist()
                PicNomiR1.ImageLocation = varaiables.findIfPicExistStr
            End If
            If snia = 3 Then
                GetRandomL()
                varaiables.findIfPicExistStr = varaiables.FBPicFolderLocation + "\" + PicStr + ".jpg"
                varaiables.findIfPicExist()
                PicNomiR2.ImageLocation = varaiables.findIfPicExistStr
            End If
            If snia = 4 Then
                GetRandomH()
                varaiables.findIfPicExistStr = varaiables.FBPicFolderLocation + "\" + PicStr + ".jpg"
                varaiables.findIfPicExist()
                PicNomiR3.ImageLocation = varaiables.findIfPicExistStr
            End If
            If snia = 5 Then
                GetRandomH()
                varaiables.findIfPicExistStr = varaiables.FBPicFolderLocation + "\" + PicStr + ".jpg"
                varaiables.findIfPicExist()
                PicNomiL1.ImageLocation = varaiables.findIfPicExistStr
            End If
            If snia = 6 Then
                GetRandomL()
                varaiables.findIfPicExistStr = varaiables.FBPicFolderLocation + "\" + PicStr + ".jpg"
                varaiables.findIfPicExist()
                PicNomiL2.ImageLocation = varaiables.findIfPicExistStr
            End If
            If snia = 7 Then
                GetRandomH()
                varaiables.findIfPicExistStr = varaiables.FBPicFolderLocation + "\" + PicStr + ".jpg"
                varaiables.findIfPicExist()
                PicNomiL3.ImageLocation = varaiables.findIfPicExistStr
            End If
        Else
            ' Puts one random picture in five boxes and leaves R2 and L2 with their previous
            ' pictures. Setting snia to -3 makes the next three ticks (-2, -1, 0) match no slot,
            ' so this picture holds for about four seconds before tick 37 restarts the cycle at
            ' PicNomiM.
            sniaCount = 0
            snia = -3
            GetRandomH()
            varaiables.findIfPicExistStr = varaiables.FBPicFolderLocation + "\" + PicStr + ".jpg"
            varaiables.findIfPicExist()
            PicNomiM.ImageLocation = varaiables.findIfPicExistStr
            PicNomiR1.ImageLocation = varaiables.findIfPicExistStr
            PicNomiR3.ImageLocation = varaiables.findIfPicExistStr
            PicNomiL1.ImageLocation = varaiables.findIfPicExistStr
            PicNomiL3.ImageLocation = varaiables.findIfPicExistStr
        End If
    End Sub

    Private Sub PicHaim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicHaim.Click

    End Sub

    Private Sub tlpHaim_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles tlpHaim.Paint

    End Sub

    ''' <summary>
    ''' Returns to the slideshow and clears the player URL to stop the sound. The timer restarts
    ''' without resetting snia or sniaCount, so the cycle resumes where it stopped.
    ''' </summary>
    Private Sub BtnNomisPics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNomisPics.Click
        TlpPics.Visible = True
        WebBrowserNomi.Visible = False
        MPlayerNomiVid.Visible = False
        MPlayerNomiVid.URL = ""
        TmrNomi.Interval = 1000
        TmrNomi.Enabled = True

    End Sub

    Private Sub MPlayerNomiVid_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPlayerNomiVid.Enter

    End Sub

    Private Sub PicNomiR3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNomiR3.Click

    End Sub

    ''' <summary>
    ''' Calling stop before play makes the video start over instead of resuming from where hovering
    ''' paused it.
    ''' </summary>
    Private Sub BtnHaimVideo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHaimVideo1.Click
        HaimUp = "Vid"
        MPlayerHaim.Ctlcontrols.stop()
        WebHaim.Visible = False
        PicHaim.Visible = False
        MPlayerHaim.Visible = True
        MPlayerHaim.Ctlcontrols.play()
    End Sub

    Private Sub BtnMeirClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMeirClose.Click
        CloseFrm()
    End Sub

    ''' <summary>
    ''' From the second tick on, once the first song reports wmppsStopped, loads and plays the
    ''' second file if it is present, then disables the timer. The timer is disabled even when that
    ''' file is missing, so the check stops as soon as the first stop is seen.
    ''' </summary>
    Private Sub TmrMeir_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrMeir.Tick
        sniaMeir = sniaMeir + 1
        If sniaMeir > 1 Then
            If MplayerMeir.playState = WMPLib.WMPPlayState.wmppsStopped Then
                Dim song As String = varaiables.FBMyFamilyFilesLocation + "\sounds\power_all.mp3"
                If IO.File.Exists(song) Then
                    MplayerMeir.URL = song
                    MplayerMeir.Ctlcontrols.play()
                End If
                TmrMeir.Enabled = False
            End If
        End If
    End Sub

    Private Sub lblMeirInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMeirInfo.Click

    End Sub

    Private Sub lblNomi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNomi.Click

    End Sub

    Private Sub TlpHaimUp_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TlpHaimUp.Paint

    End Sub

    Private Sub PicRevital_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicRevital.Click

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CloseFrm()
    End Sub

    Private Sub BtnYossiHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYossiHome.Click
        CloseFrm()
    End Sub

End Class
