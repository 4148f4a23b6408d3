' Sizes and centres the form from the screen resolution, applies the language and tree picture,
' fills labels for a user tree or a family tree as FormFocusList asks, then shows a wait panel.
Option Explicit On

Partial Public Class frmTree
    Inherits System.Windows.Forms.Form

    Private Sub frmTree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For HReso 1080 and WReso 1920 this gives a height of 972 and a width of 864.
        Me.Height = HReso * 9 / 10
        Me.Width = WReso * 4.5 / 10
        ' Centring uses the outer size, measured after the resize above.
        Me.Top = (HReso - Me.Height) / 2
        Me.Left = (WReso - Me.Width) / 2

        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 10
        ChkRtL.Checked = True

        TreeR2L = True

        SetLang()
        LoadTreePic()

        ' Any value other than the two checked here leaves FormFocusTree and both labels
        ' unchanged.
        If FormFocusList = "ShowUsersTree" Then
            FormFocusTree = "ShowUsersTree"
            LblInfo.Text = pp_strUserName & " " & pp_StrFamName
            ' The status text is set only when aLang is Heb or Eng.
            If aLang = "Heb" Then
                lblStatus.Text = "בודק את האפשרויות לעץ המשפחה של " & vbNewLine & vbNewLine & pp_strUserName & " " & pp_StrFamName
            End If
            If aLang = "Eng" Then
                lblStatus.Text = "Checking Family Tree Options...Please Wait ..." + vbNewLine + vbNewLine + pp_strUserName & " " & pp_StrFamName
            End If
        End If

        If FormFocusList = "ShowFamilyTree" Then
            FormFocusTree = "ShowFamilyTree"
            TlpTreeSize.Visible = False
            LblInfo.Text = pp_StrFullFamilyName
            If aLang = "Heb" Then
                lblStatus.Text = "בודק את האפשרויות לעץ של " & vbNewLine & vbNewLine & pp_StrFullFamilyName
            End If
            If aLang = "Eng" Then
                lblStatus.Text = "Checking Tree Options for" + vbNewLine + vbNewLine + pp_StrFullFamilyName
            End If
        End If

        ' The wait panel fills the area below TlpControl.
        PnlWait.Top = TlpControl.Height
        PnlWait.Height = Me.Height - TlpControl.Height
        PnlWait.Left = 0
        PnlWait.Width = Me.Width
        PnlWait.Visible = True
        tlpWait.Dock = DockStyle.Fill
        Me.Show()
        Me.BringToFront()
        ProgressBar1.Value = 2
        ' DoEvents lets the panel and progress bar paint before the handler returns.
        Application.DoEvents()

        ' After this reset, a later load fills no labels unless a new request is set.
        FormFocusList = "None"


    End Sub
End Class
