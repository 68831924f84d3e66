' Shows a localized yes/no prompt with a clickable web link and records the user's answer. The
' caller calls SetUpForm with a language before showing the form, then reads UserCancelled and
' DontRemind after it closes. HasCancelled is set only by the two buttons, so closing the form any
' other way leaves it at its default of False.
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System
Public Class frmPremium
    Private LangObj As New clsLanguage
    Private HasCancelled As Boolean
    Private WebAddress As String = "www.solidworks.com"
    Public DontRemind As Boolean = False

    Private Sub frmPremium_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bmp As Bitmap
        bmp = CType(PictureBox1.Image, Bitmap)
        ' White pixels of the picture become transparent so the image blends into the form
        ' background.
        bmp.MakeTransparent(Color.White)

        PictureBox1.Image = bmp

    End Sub

    Public Function SetUpForm(ByVal LanguageIn As String) As Boolean

        Dim WarningText As String
        Dim BoldStrings(0) As String
        Dim WebAddressStart As Integer

        Try
            With LangObj
                .CurrentLanguage = LanguageIn

                Me.Text = .RetLangStr(1)
                btnYes.Text = .RetLangStr(35)
                ToolTip1.SetToolTip(Me.btnYes, .RetLangStr(35))
                btnNo.Text = .RetLangStr(36)
                ToolTip1.SetToolTip(Me.btnNo, .RetLangStr(36))

                WarningText = .RetLangStr(38)
                lblWarning.Text = WarningText
                lblQuestion.Text = .RetLangStr(39)
                chkDontRemind.Text = .RetLangStr(41)

                BoldStrings(0) = WebAddress
                ' The web address is passed as the token for string 40, so the localized sentence
                ' contains it wherever that language places it.
                WarningText = .RetLangTokenStr(40, BoldStrings)
                ' InStr is 1-based while LinkArea is 0-based, hence the minus one below; e.g. an
                ' address found at position 5 gives a link starting at index 4.
                WebAddressStart = InStr(WarningText, WebAddress)
                lblWebAddress.Text = WarningText
                ' Setting the LinkArea causes the text to be underlined..
                lblWebAddress.LinkArea = New LinkArea(WebAddressStart - 1, Len(WebAddress))
            End With
            Return True

        Catch

            'In the unlikely event of an error let the LangStr() function handle this...
            Return True
        End Try
    End Function

    Public Function UserCancelled() As Boolean
        Return HasCancelled
    End Function

    ''' <summary>
    ''' Any failure to launch the browser is swallowed so the dialog stays usable.
    ''' </summary>
    Private Sub lblWebAddress_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWebAddress.LinkClicked
        Try
            VisitLink()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VisitLink()
        ' Change the color of the link text to indicate it is clicked
        lblWebAddress.LinkVisited = True

        ' Launch the Web site using the default Web browser
        System.Diagnostics.Process.Start("http://www.solidworks.com")
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        ' Yes means the user did not cancel; UserCancelled reports this after Close.
        HasCancelled = False
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        HasCancelled = True
        Me.Close()
    End Sub

    Private Sub chkDontRemind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDontRemind.CheckedChanged
        ' DontRemind follows the checkbox live, so its value at close is what the caller reads.
        DontRemind = chkDontRemind.Checked
    End Sub
End Class
