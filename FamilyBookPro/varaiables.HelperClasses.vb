Imports Microsoft.Office.Interop
Imports System.Security.Cryptography
Imports System.Data
Imports System.Text
Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Module varaiables

    ''' <summary>
    ''' Classifies the masked date text in CheckDatesWith00DateOnTxt by writing DateCultureStrDate,
    ''' the size code u_StrDSizeS and the update flag. Code "1" means empty or unusable, "8" a full
    ''' date, "4" a year only (day and month "00") and "6" a month and year (day "00"). The flag is
    ''' cleared first, so it is True only when a usable date was found.
    ''' </summary>
    Sub CheckDatesWith00()
        CheckDatesWith00DateNeedUpdate = False
        ' The text of an untouched mask returns code "1" at once and leaves DateCultureStrDate as
        ' the previous call set it.
        If CheckDatesWith00DateOnTxt = "  /  /" Then
            u_StrDSizeS = "1"
            Return
        End If
        Dim dayPart, monthPart, yearPart As String
        ' DateStrFormatM picks the field order: "m"/"my" put the day first and "s"/"sy" put the
        ' month first. Any other value leaves both parts Nothing, so neither "00" branch below can
        ' match.
        If DateStrFormatM = "m" Or DateStrFormatM = "my" Then
            dayPart = Mid(CheckDatesWith00DateOnTxt, 1, 2)
            monthPart = Mid(CheckDatesWith00DateOnTxt, 4, 2)
        End If
        If DateStrFormatM = "s" Or DateStrFormatM = "sy" Then
            monthPart = Mid(CheckDatesWith00DateOnTxt, 1, 2)
            dayPart = Mid(CheckDatesWith00DateOnTxt, 4, 2)
        End If
        ' The year is always read from characters 7–10, whatever the day/month order.
        yearPart = Mid(CheckDatesWith00DateOnTxt, 7, 4)

        ' IsDate parses with the current culture, so a date that reads as valid in one order may
        ' fail in the other.
        If IsDate(CheckDatesWith00DateOnTxt) Then
            DateCultureStrDate = CheckDatesWith00DateOnTxt
            u_StrDSizeS = "8"
            CheckDatesWith00DateNeedUpdate = True
        Else
            DateCultureStrDate = "11/11/1111"
            u_StrDSizeS = "1"
            ' For a year-only date such as "00/00/1990", the text "11/11/1990" is stored with code
            ' 4. The IsDate check on "11/11/" plus the year rejects a year that does not parse,
            ' such as a blank one.
            If monthPart = "00" And dayPart = "00" And Not Mid(CheckDatesWith00DateOnTxt, 7, 4) = CheckDatesWith00DateOnStr AndAlso IsDate("11/11/" & yearPart) Then
                DateCultureStrDate = "11/11/" & yearPart
                u_StrDSizeS = "4"
                CheckDatesWith00DateNeedUpdate = True
            End If
            ' For day "00" with a month, day 11 is used. In "m" order, "00/07/1985" gives New
            ' Date(1985, 7, 11) with code 6. The string parts convert implicitly to the
            ' constructor's integers.
            If dayPart = "00" And Not monthPart = "00" And Not Mid(CheckDatesWith00DateOnTxt, 4, 7) = CheckDatesWith00DateOnStr AndAlso IsDate("11/11/" & yearPart) Then
                DateCultureStrDate = New Date(yearPart, monthPart, 11)
                u_StrDSizeS = "6"
                CheckDatesWith00DateNeedUpdate = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Computes the splash form's height, width, top and left from the screen size in HReso and
    ''' WReso, and stores them in hSize, tSize, wSize and lSize. The width keeps the 420:650 ratio
    ''' to the height.
    ''' </summary>
    Sub FrmSize()
        Dim DiffTop As Integer
        Dim HSplashForm As Integer

        Dim WSplashform As Integer
        Dim DiffLeft As Integer
        ' Screens under 650 high still get a 650×420 form, centred. For HReso 600, DiffTop is −25.
        If HReso < 650 Then
            HSplashForm = 650
            WSplashform = 420

            DiffTop = (HReso - HSplashForm) / 2
            DiffLeft = (WReso - WSplashform) / 2
        Else
            ' Tall screens cap the height at 900, so the width is 420·900/650 = 581.5…, which is
            ' stored as 582 in the Integer.
            If HReso > 900 Then
                HSplashForm = 900
                WSplashform = 420 * HSplashForm / 650
                DiffTop = (HReso - HSplashForm) / 2
                DiffLeft = (WReso - WSplashform) / 2
            Else
                ' Mid-range screens use 78/80 of the height with a 1/80 top margin. For 768×1366
                ' this gives height 749 (from 748.8), width 484, top 10 and left 441.
                HSplashForm = HReso * 78 / 80
                WSplashform = 420 * HSplashForm / 650
                DiffTop = HReso * 1 / 80
                DiffLeft = (WReso - WSplashform) / 2
            End If
        End If

        hSize = HSplashForm
        tSize = DiffTop
        wSize = WSplashform
        lSize = DiffLeft
    End Sub
    ''' <summary>
    ''' Derives a dark shade and a light shade of colorPicFromDialog with the same hue and
    ''' saturation, at lightness 0.3 and 0.7. Each is stored as an ARGB integer, and the brushes
    ''' only carry the colour.
    ''' </summary>
    Sub SetColorHighLow()
        Dim brightness As Double = 0.3
        Dim lowBrush As New SolidBrush(RGBHSL.SetBrightness(colorPicFromDialog, brightness))
        ColorSelectIntLow = lowBrush.Color.ToArgb
        brightness = 0.7
        Dim highBrush As New SolidBrush(RGBHSL.SetBrightness(colorPicFromDialog, brightness))
        ColorSelectIntHigh = highBrush.Color.ToArgb
        lowBrush.Dispose()
        highBrush.Dispose()
    End Sub
    ''' <summary>
    ''' Both methods share one TripleDES instance and one MD5 instance. Each call sets the key and
    ''' the mode again, so Encrypt and Decrypt agree only when they are given the same key string.
    ''' </summary>
    Class Crypto
        Private Shared DES As New TripleDESCryptoServiceProvider
        Private Shared MD5 As New MD5CryptoServiceProvider

        ''' <summary>
        ''' The 16-byte MD5 digest serves directly as the 3DES key. Non-ASCII characters are encoded
        ''' as "?" before hashing.
        ''' </summary>
        Public Shared Function MD5Hash(ByVal value As String) As Byte()
            Return MD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(value))
        End Function

        ''' <summary>
        ''' The text is turned into ASCII bytes, encrypted in ECB mode with the provider's default
        ''' padding, and returned as Base64.
        ''' </summary>
        Public Shared Function Encrypt(ByVal stringToEncrypt As String, ByVal key As String) As String
            DES.Key = MD5Hash(key)
            DES.Mode = CipherMode.ECB

            Dim buffer As Byte() = System.Text.ASCIIEncoding.ASCII.GetBytes(stringToEncrypt)
            Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length))
        End Function

        ''' <summary>
        ''' Any failure, such as bad Base64 or a key that does not match, sets keyDone to "Hack" and
        ''' returns Nothing instead of throwing.
        ''' </summary>
        Public Shared Function Decrypt(ByVal encryptedString As String, ByVal key As String) As String
            Try
                DES.Key = MD5Hash(key)
                DES.Mode = CipherMode.ECB

                Dim buffer As Byte() = Convert.FromBase64String(encryptedString)
                Return ASCIIEncoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(buffer, 0, buffer.Length))

            Catch ex As Exception
                keyDone = "Hack"
            End Try
            Return Nothing
        End Function
    End Class
    Class RGBHSL
        Class HSL
            ''' <summary>
            ''' Every component is kept in 0–1 by the setters, so setting L to 1.4 stores 1.
            ''' </summary>
            Private _h, _s, _l As Double
            Public Property H As Double
                Get
                    Return _h
                End Get
                Set(ByVal value As Double)
                    _h = value
                    _h = IIf(_h > 1, 1, IIf(_h < 0, 0, _h))
                End Set
            End Property
            Public Property S As Double
                Get
                    Return _s
                End Get
                Set(ByVal value As Double)
                    _s = value
                    _s = IIf(_s > 1, 1, IIf(_s < 0, 0, _s))
                End Set
            End Property
            Public Property L As Double
                Get
                    Return _l
                End Get
                Set(ByVal value As Double)
                    _l = value
                    _l = IIf(_l > 1, 1, IIf(_l < 0, 0, _l))
                End Set
            End Property
            Public Sub New()
                _h = 0
                _s = 0
                _l = 0
            End Sub
        End Class
        ''' <summary>
        ''' The Set* functions replace one component, while the Modify* functions multiply it.
        ''' ModifyBrightness with 0.5 halves L. The HSL setters then clamp the result.
        ''' </summary>
        Public Shared Function SetBrightness(ByVal c As Color, ByVal brightness As Double) As Color
            Dim _hsl As HSL = RGB_to_HSL(c)
            _hsl.L = brightness
            Return HSL_to_RGB(_hsl)
        End Function
        Public Shared Function ModifyBrightness(ByVal c As Color, ByVal brightness As Double) As Color
            Dim _hsl As HSL = RGB_to_HSL(c)
            _hsl.L *= brightness
            Return HSL_to_RGB(_hsl)
        End Function
        Public Shared Function SetSaturation(ByVal c As Color, ByVal Saturation As Double) As Color
            Dim _hsl As HSL = RGB_to_HSL(c)
            _hsl.S = Saturation
            Return HSL_to_RGB(_hsl)
        End Function
        Public Shared Function ModifySaturation(ByVal c As Color, ByVal Saturation As Double) As Color
            Dim _hsl As HSL = RGB_to_HSL(c)
            _hsl.S *= Saturation
            Return HSL_to_RGB(_hsl)
        End Function
        Public Shared Function SetHue(ByVal c As Color, ByVal Hue As Double) As Color
            Dim _hsl As HSL = RGB_to_HSL(c)
            _hsl.H = Hue
            Return HSL_to_RGB(_hsl)
        End Function
        Public Shared Function ModifyHue(ByVal c As Color, ByVal Hue As Double) As Color
            Dim _hsl As HSL = RGB_to_HSL(c)
            _hsl.H *= Hue
            Return HSL_to_RGB(_hsl)
        End Function

        ''' <summary>
        ''' t2 and t1 bound each channel's value. Each channel uses the hue shifted by +1/3, 0 and
        ''' −1/3, wrapped into 0–1, then piecewise interpolation. For H 0, S 1, L 0.5: t2 = 1 and t1
        ''' = 0, red's 1/3 gives t2, green's 0 gives t1, and blue's 2/3 falls to t1, so the result
        ''' is (255, 0, 0).
        ''' </summary>
        Public Shared Function HSL_to_RGB(ByVal hsl As HSL) As Color
            Dim r, g, b As Double
            r = 0.0
            g = 0.0
            b = 0.0

            If hsl.L = 0 Then
                r = 0
                g = 0
                b = 0
            ElseIf hsl.S = 0 Then
                r = hsl.L
                g = hsl.L
                b = hsl.L
            Else
                Dim t1, t2 As Double

                t2 = IIf((hsl.L <= 0.5), hsl.L * (1.0 + hsl.S), hsl.L + hsl.S - (hsl.L * hsl.S))
                t1 = 2.0 * hsl.L - t2

                Dim clr() As Double
                Dim i As Integer
                Dim t3() As Double = {hsl.H + (1.0 / 3.0), hsl.H, hsl.H - (1.0 / 3.0)}
                clr = {0.0, 0.0, 0.0}

                For i = 0 To 2
                    If t3(i) < 0 Then t3(i) += 1.0
                    If t3(i) > 1 Then t3(i) -= 1.0

                    If 6.0 * t3(i) < 1.0 Then
                        clr(i) = t1 + (t2 - t1) * t3(i) * 6.0
                    ElseIf 2.0 * t3(i) < 1.0 Then
                        clr(i) = t2
                    ElseIf 3.0 * t3(i) < 2.0 Then
                        clr(i) = t1 + (t2 - t1) * ((2.0 / 3.0) - t3(i)) * 6.0
                    Else
                        clr(i) = t1
                    End If
                Next

                r = clr(0)
                g = clr(1)
                b = clr(2)
            End If

            ' Each channel lies in 0–1, so the scaled values stay within 0–255. The Doubles are
            ' rounded as they convert to the Integer arguments.
            Return Color.FromArgb(255 * r, 255 * g, 255 * b)
        End Function
        ''' <summary>
        ''' GetHue returns degrees, so dividing by 360 puts H in 0–1 like the other two.
        ''' GetBrightness and GetSaturation already return HSL lightness and saturation.
        ''' </summary>
        Public Shared Function RGB_to_HSL(ByVal c As Color) As HSL
            Dim hsl As HSL = New HSL

            hsl.H = c.GetHue / 360.0
            hsl.L = c.GetBrightness
            hsl.S = c.GetSaturation

            Return hsl
        End Function
    End Class
End Module
    Public Enum MSApplications
        WORD = 0
        ACCESS = 1
        EXCEL = 2
    End Enum
