Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports System
Public Class frmWarning
    Private LangObj As New clsLanguage
    Private HasCancelled As Boolean
    Private WebAddress As String
    ''' <summary>
    ''' Set this before SetUpForm, which substitutes it into string 31.
    ''' </summary>
    Public nItems As Integer

    ''' <summary>
    ''' White pixels become transparent so the icon blends with the Control-coloured background.
    ''' </summary>
    Private Sub frmWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bmp As Bitmap
        bmp = CType(PictureBox1.Image, Bitmap)
        bmp.MakeTransparent(Color.White)

        PictureBox1.Image = bmp

    End Sub

    Public Function SetUpForm(ByVal LanguageIn As String) As Boolean
        Dim Token(0) As String
        Dim WarningText As String
        Dim WebAddressStart As Integer

        Try
            WebAddress = "www.solidworks.com"

            With LangObj
                .CurrentLanguage = LanguageIn

                Me.Text = .RetLangStr(1)
                btnOK.Text = .RetLangStr(22)
                btnCancel.Text = .RetLangStr(24)
                ToolTip1.SetToolTip(Me.btnCancel, .RetLangStr(24))
                ToolTip1.SetToolTip(Me.btnOK, .RetLangStr(22))

                ' Russian webaddress displays on new line because text is longer
                ' and being displayed in larger font so extending beyond right margin
                ' of text box if displayed on same line.  Shifting to left to make enough room
                ' to fit on the line.
                If LanguageIn = "russian" Then
                    llblWarning.Left = 12
                Else
                    llblWarning.Left = 61
                End If

                Token(0) = CStr(nItems)
                WarningText = .RetLangTokenStr(31, Token)
                txtWarning.Text = WarningText

                ' Reuses the single-slot array, replacing the count token.
                Token(0) = WebAddress
                WarningText = .RetLangTokenStr(32, Token)
                WebAddressStart = InStr(WarningText, WebAddress)
                llblWarning.Text = WarningText
                ' Setting the LinkArea causes the text to be underlined..
                llblWarning.LinkArea = New LinkArea(WebAddressStart - 1, Len(WebAddress))
            End With
            ' Any error above skips the rest and returns False from the Catch.
            Return True

        Catch

            'In the unlikely event of an error let the LangStr() function handle this...
            Return False
        End Try
    End Function

    Public Function UserCancelled() As Boolean
        Return HasCancelled
    End Function

    Private Sub llblWarning_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblWarning.LinkClicked
        ' Errors from starting the browser are discarded so the dialog stays open.
        Try
            VisitLink()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VisitLink()
        ' Change the color of the link text to indicate it is clicked
        llblWarning.LinkVisited = True

        ' Launch the Web site using the default Web browser
        System.Diagnostics.Process.Start("http://www.solidworks.com")
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        HasCancelled = False
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Escape reaches this through CancelButton; the title-bar close box fires no click and
        ' leaves HasCancelled False.
        HasCancelled = True
        Me.Close()
    End Sub

End Class
