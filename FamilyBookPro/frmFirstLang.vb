' Lets the user pick Hebrew or English at startup. Each choice sets the shared language globals,
' the current thread's UI culture, the keyboard input language and the string flag ShowHebDates,
' then opens the main forms and closes both this form and frmFirst.
Imports System.Globalization 
Imports System.Threading 

Public Class frmFirstLang

    Private Sub Pnl_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Pnl.Paint
        TlpLang.Dock = DockStyle.Fill
    End Sub
    Private Sub BtnLangHeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLangHeb.Click
        aLang = "Heb"
        SetaLang = "Heb"
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("he-IL")
        ' Choosing Hebrew always sets the date flag to "True", whatever the checkbox shows.
        ShowHebDates = "True"
        InputLanguage.CurrentInputLanguage = HebrewInput
        closefrm()
    End Sub

    Private Sub BtnLangEng_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLangEng.Click
        aLang = "Eng"
        SetaLang = "Eng"
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
        InputLanguage.CurrentInputLanguage = EnglishInput
        Application.DoEvents()
        ' The checkbox is read again here, so the flag matches it even if CheckedChanged never
        ' fired.
        If ChkHebDates.Checked = True Then
            ShowHebDates = "True"
        Else
            ShowHebDates = "False"
        End If
        closefrm()
    End Sub

    ''' <summary>
    ''' UpdateApplicationInfo runs before frmTop and frmMp3 are shown, so they open with the chosen
    ''' language already set.
    ''' </summary>
    Private Sub closefrm()
        UpdateApplicationInfo()
        frmTop.Show()
        frmMp3.Show()
        Me.Close()
        Me.Dispose()
        frmFirst.Close()
        frmFirst.Dispose()
    End Sub

    ''' <summary>
    ''' End stops the whole process at once, without closing the forms normally.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        End
    End Sub

    Private Sub frmFirstLang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Pnl.Dock = DockStyle.Fill
        TlpLang.Dock = DockStyle.Fill

    End Sub

    ''' <summary>
    ''' Keeps the string flag in step with the checkbox. Choosing Hebrew later overrides it.
    ''' </summary>
    Private Sub ChkHebDates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkHebDates.CheckedChanged
        If ChkHebDates.Checked = True Then
            ShowHebDates = "True"
        Else
            ShowHebDates = "False"
        End If
    End Sub

End Class
