''' <summary>
''' Plated-hole warning dialog. SetUpForm fills the caption, buttons, tooltips, message and link
''' label with strings from clsLanguage, and the link's clickable span is found by searching for the
''' address inside the translated line. Clicking the link opens the default browser. Each button
''' stores a code (Yes 1, No 0, Cancel 2) and closes the form, and the caller reads that code
''' through ButtonStatus after ShowDialog. nItems must be set before SetUpForm, because the message
''' is built from it.
''' </summary>
Public Class frmHoleWarning

    Dim LangObj As New clsLanguage
    Dim ButtonReturn As Integer = 0
    Dim WebAddress As String
    Public nItems As Integer

    Private Sub frmHoleWarning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turns white pixels of the picture transparent so it blends with the form background.
        With PictureBox1
            Dim bmp As Bitmap = .Image
            bmp.MakeTransparent(Color.White)
            .Image = bmp
        End With
    End Sub

    Public Function SetUpForm(ByVal LanguageIn As String, ByVal MessageNo As Integer) As Boolean

        Dim strLine As String
        Dim ArrayTemp(0 To 0) As String
        Dim nAddressLoc As Integer
        Try

            ' Initialize the web address:
            WebAddress = "www.vendor.example/cwlite"

            With LangObj
                ' Set the language
                .CurrentLanguage = LanguageIn

                Me.Text = .RetLangStr(1)
                btnYes.Text = .RetLangStr(35)
                btnNo.Text = .RetLangStr(36)
                btnCancel.Text = .RetLangStr(24)
                ToolTip1.SetToolTip(btnCancel, .RetLangStr(24))
                ToolTip1.SetToolTip(btnYes, .RetLangStr(35))
                ToolTip1.SetToolTip(btnNo, .RetLangStr(36))
                ' The comparison is case-sensitive, so only the exact lowercase "russian" moves
                ' the label.
                If LanguageIn = "russian" Then
                    llblWarning.Left = 12
                Else
                    llblWarning.Left = 61
                End If

                ' Now set up the textbox
                ArrayTemp(0) = nItems
                ' MessageNo 1 uses resource 33 and any other value uses 34; both put nItems in
                ' place of %1.
                Select Case MessageNo
                    Case 1
                        txtWarning.Text = .RetLangTokenStr(33, ArrayTemp)
                    Case Else
                        txtWarning.Text = .RetLangTokenStr(34, ArrayTemp)
                End Select

                ' Now set up the link:
                ArrayTemp(0) = WebAddress
                strLine = .RetLangTokenStr(32, ArrayTemp)
                nAddressLoc = InStr(strLine, WebAddress)

                ' Display link located nAddressLoc characters into the line
                llblWarning.Text = strLine
                ' InStr counts from 1 and LinkArea from 0, so an address at character 10 starts
                ' the link at 9. If the address is missing, InStr gives 0 and the start becomes
                ' -1.
                llblWarning.LinkArea = New LinkArea(nAddressLoc - 1, Len(WebAddress))
            End With
            ' Any exception above returns False and leaves the form partly filled.
            SetUpForm = True
        Catch Exception As System.Exception
            ' Return failure
            SetUpForm = False
        End Try

    End Function

    ''' <summary>
    ''' Closing the dialog any other way leaves 0, which ImportBoard treats the same as No.
    ''' </summary>
    Public Function ButtonStatus() As Integer
        Return ButtonReturn
    End Function

    Private Sub llblWarning_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblWarning.LinkClicked
        ' Failures to open the browser are silently ignored.
        Try
            Call VisitLink()
        Catch Exception As System.Exception
        End Try
    End Sub
    Private Sub VisitLink()
        ' Change the color of the link text by setting LinkVisited 
        ' to True.
        llblWarning.LinkVisited = True

        ' Call the Process.Start method to open the default browser 
        ' with a URL:
        System.Diagnostics.Process.Start("http://www.vendor.example/cwlite")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' ImportBoard stops the import when it reads 2.
        ButtonReturn = 2
        Me.Close()
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        ButtonReturn = 1
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        ButtonReturn = 0
        Me.Close()
    End Sub

End Class
