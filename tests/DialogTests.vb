Imports System.Drawing
Imports System.Reflection
Imports CWLite

''' <summary>
''' Builds each dialog in process and shows it without a modal loop. It drives the dialog with
''' PerformClick and control properties, then reads the texts and result properties a caller would
''' see.
''' </summary>
Public Class DialogTests

    ' Types a key into a box as the keyboard would; True when the box's handler rejects it.
    Private Shared Function KeyRejected(ByVal Box As TextBox, ByVal Key As Char) As Boolean
        Dim Args As New KeyPressEventArgs(Key)
        ' OnKeyPress is protected on Control, so reflection is the way to call it from outside. It
        ' raises the box's KeyPress event with these arguments, and a handler setting Handled to
        ' True is what counts as a rejection.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {Args})
        Return Args.Handled
    End Function

    ' The Load handlers make the white of the warning picture transparent.
    Private Shared Sub AssertPictureTransparent(ByVal Picture As PictureBox)
        ' Show has already run the Load handler by the time this runs. Only the top-left pixel is
        ' read, and an alpha of 0 there shows it was made transparent.
        Assert.Equal(0, CType(Picture.Image, Bitmap).GetPixel(0, 0).A)
    End Sub

    ' The link covers the address that the text names, wherever the translation puts it.
    Private Shared Sub AssertLinkedAddress(ByVal Expected As String, ByVal Link As LinkLabel)
        ' LinkArea is a start and a length within Text. For the English "For more information
        ' visit %1", the address starts at character 27, the length of the text before %1.
        Dim Address = Link.Text.Substring(Link.LinkArea.Start, Link.LinkArea.Length)
        Assert.StartsWith("www.", Address)
        ' Putting the cut-out address back in place of %1 must rebuild the whole text, so the link
        ' spans exactly the address.
        Assert.Equal(Expected.Replace("%1", Address), Link.Text)
    End Sub

    ''' <summary>
    ''' A missing or unknown language falls back to the English text, and the language name is
    ''' matched whatever its case.
    ''' </summary>
    <Theory>
    <InlineData(Nothing, 124, "Cancel")>
    <InlineData("Klingon", 124, "Cancel")>
    <InlineData("GERMAN", 624, "Abbrechen")>
    <InlineData("japanese", 824, "キャンセル")>
    Public Sub LanguageReadsItsBlock(ByVal Language As String, ByVal Key As Integer, ByVal Expected As String)
        Dim LangObj As New clsLanguage
        LangObj.CurrentLanguage = Language

        Assert.Equal(Expected, LangObj.RetLangStr(24))
        ' Ties RetLangStr(24) to resource key "r" & Key. Entry 24 is read at 124 for English, 624
        ' for German and 824 for Japanese, one block per language.
        Assert.Equal(Expected, Global.CWLite.My.Resources.resLanguage.ResourceManager.GetString("r" & Key))
    End Sub

    <Fact>
    Public Sub LanguageReplacesTokensInOrder()
        Dim LangObj As New clsLanguage With {.CurrentLanguage = "french"}

        ' Tokens are filled in the order given: "8" becomes the error number and "12" the line.
        Assert.Equal("Impossible de lire le fichier de carte (erreur 8 à la ligne 12).", LangObj.RetLangTokenStr(2, {"8", "12"}))
        ' With Nothing for the tokens, even a French object returns the English error text.
        Assert.Equal("Error: No Language File", LangObj.RetLangTokenStr(2, Nothing))
    End Sub

    <Theory>
    <InlineData("english", "Please enter a value for board thickness: ", "OK", "Cancel", "Accept the board thickness", "Select the units of the board thickness")>
    <InlineData("spanish", "Introduzca un valor para el grosor de la placa: ", "Aceptar", "Cancelar", "Aceptar el grosor de la placa", "Seleccionar las unidades del grosor de la placa")>
    Public Sub PromptTakesThicknessInMillimetres(ByVal Language As String, ByVal Label As String, ByVal Accept As String, ByVal Cancel As String, ByVal AcceptTip As String, ByVal UnitsTip As String)
        Dim Prompt As New frmPrompt
        Assert.True(Prompt.SetLanguage(Language))
        ' Default units 1 selects index 0, MM, as checked below; in PromptConvertsUnits, defaults
        ' 0 and 2 both select index 1.
        Prompt.SetDefaultUnits(1)
        Prompt.Show()

        Assert.Equal({"CWLite", Label, Accept, Cancel}, {Prompt.Text, Prompt.fmPrompt.Text, Prompt.cmdAccept.Text, Prompt.cmdCancel.Text})
        Assert.Equal({AcceptTip, UnitsTip}, {Prompt.ToolTip1.GetToolTip(Prompt.cmdAccept), Prompt.ToolTip1.GetToolTip(Prompt.cboBoardUnits)})
        Assert.Equal({"MM", "THOU", "MILS", "INCH"}, Prompt.cboBoardUnits.Items.Cast(Of String))
        Assert.Equal(0, Prompt.cboBoardUnits.SelectedIndex)
        Prompt.txtBoardThickness.Text = "1.6"
        Prompt.cmdAccept.PerformClick()

        ' 1.6 typed with MM selected comes back as 1.6, so GetBoardThickness is in millimetres;
        ' accepting also hides the form.
        Assert.Equal(1.6, Prompt.GetBoardThickness)
        Assert.False(Prompt.Visible)
    End Sub

    ''' <summary>
    ''' Every row is the same thickness. 62 thou (index 1) or 62 mils (index 2) times 0.0254 gives
    ''' 1.5748 mm, as does 0.062 inch (index 3) times 25.4. The "0,062" row shows a comma is taken
    ''' as the decimal point.
    ''' </summary>
    <Theory>
    <InlineData(2, 1, "62")>
    <InlineData(0, 2, "62")>
    <InlineData(0, 3, "0.062")>
    <InlineData(0, 3, "0,062")>
    Public Sub PromptConvertsUnits(ByVal DefaultUnits As Byte, ByVal UnitsIndex As Integer, ByVal Typed As String)
        Dim Prompt As New frmPrompt
        Prompt.SetDefaultUnits(DefaultUnits)
        Prompt.Show()
        Assert.Equal(1, Prompt.cboBoardUnits.SelectedIndex)

        Prompt.cboBoardUnits.SelectedIndex = UnitsIndex
        Prompt.txtBoardThickness.Text = Typed
        Prompt.cmdAccept.PerformClick()

        Assert.Equal(1.5748, Prompt.GetBoardThickness, 9)
    End Sub

    <Fact>
    Public Sub PromptStaysOpenWhenEmptyFiltersKeysAndCancels()
        Dim Prompt As New frmPrompt
        Prompt.Show()

        ' An empty box, a lone point and two separators all fail to parse, so Accept leaves the
        ' form open and the thickness at 0.
        For Each Typed In {"", ".", "1.,6"}
            Prompt.txtBoardThickness.Text = Typed
            Prompt.cmdAccept.PerformClick()
            Assert.True(Prompt.Visible)
            Assert.Equal(0, Prompt.GetBoardThickness)
        Next

        ' VB strings have no escape sequences, so "\b" is two characters until it is replaced by
        ' ChrW(8), the backspace. Digits, point, comma and backspace all get through.
        Assert.Equal({False, False, False, False}, "5.,\b".Replace("\b", ChrW(8)).Select(Function(k) KeyRejected(Prompt.txtBoardThickness, k)))
        ' Letters, the minus sign and space are swallowed, so a negative thickness cannot be
        ' typed.
        Assert.Equal({True, True, True}, "a- ".Select(Function(k) KeyRejected(Prompt.txtBoardThickness, k)))

        Prompt.cmdCancel.PerformClick()
        ' Cancel leaves -1, which a caller can tell apart from the 0 of a thickness never
        ' accepted.
        Assert.Equal(-1, Prompt.GetBoardThickness)
        Assert.False(Prompt.Visible)
    End Sub

    <Theory>
    <InlineData("english")>
    <InlineData("german")>
    Public Sub ProgressShowsStepsAndCount(ByVal Language As String)
        Dim Progress As New frmProgress
        Assert.True(Progress.SetLanguage(Language))
        Progress.Show()

        Progress.FeedbackText("Step")
        ' 3 of 10 puts the bar at 3 with maximum 10 and writes 3/10 into the second panel;
        ' FeedbackText fills the first panel.
        Progress.ShowProgress(3, 10)

        Assert.Equal("CWLite", Progress.Text)
        Assert.Equal({"Step", "3/10"}, {Progress.sbStatusBar.Panels(0).Text, Progress.sbStatusBar.Panels(1).Text})
        Assert.Equal({3, 10}, {Progress.prgBuild.Value, Progress.prgBuild.Maximum})
        ' There is no host window to join here.
        Assert.False(Progress.FormChildofSW(1))
        Progress.StopState = True
        Progress.Close()
        Assert.False(Progress.Visible)
    End Sub

    ''' <summary>
    ''' The count set in nItems, 250 here, is written into the warning text in each language.
    ''' </summary>
    <Theory>
    <InlineData("english", "This board may take some time to process as it contains 250 components. For improved performance, consider processing this file with the full version.", "For more information visit %1", 61)>
    <InlineData("russian", "Обработка этой платы может занять некоторое время, так как она содержит большое количество компонентов (250). Для повышения производительности рекомендуется обработать этот файл с помощью полной версии.", "Дополнительные сведения см. по адресу %1", 12)>
    Public Sub WarningNamesComponentCount(ByVal Language As String, ByVal Text As String, ByVal LinkText As String, ByVal LinkLeft As Integer)
        ' A new form is made for each pass, closed once by OK and once by Cancel, so the second
        ' result cannot come from the first form's state.
        For Each Cancelled In {False, True}
            Dim Warning As New frmWarning With {.nItems = 250}
            Assert.True(Warning.SetUpForm(Language))
            Warning.Show()
            AssertPictureTransparent(Warning.PictureBox1)
            Assert.Equal(Text, Warning.txtWarning.Text)
            AssertLinkedAddress(LinkText, Warning.llblWarning)
            ' The link label's left edge depends on the translation: 61 for English and 12 for
            ' Russian.
            Assert.Equal(LinkLeft, Warning.llblWarning.Left)

            If Cancelled Then Warning.btnCancel.PerformClick() Else Warning.btnOK.PerformClick()

            Assert.Equal(Cancelled, Warning.UserCancelled)
            Assert.False(Warning.Visible)
        Next
    End Sub

    ''' <summary>
    ''' MessageNo 1 asks about plated holes and 2 about non-plated ones; nItems, 7 here, is written
    ''' into the text.
    ''' </summary>
    <Theory>
    <InlineData("english", 1, "This board contains 7 plated holes. Adding these holes to the model will require increased processing time and file size. Do you want to include the plated holes?", "Yes", "No", "For more information visit %1")>
    <InlineData("english", 2, "This board contains 7 non-plated holes. Adding these holes to the model will require increased processing time and file size. Do you want to include the non-plated holes?", "Yes", "No", "For more information visit %1")>
    <InlineData("german", 1, "Diese Platine enthält 7 durchkontaktierte Bohrungen. Das Hinzufügen dieser Bohrungen zum Modell erhöht die Verarbeitungszeit und die Dateigröße. Möchten Sie die durchkontaktierten Bohrungen einbeziehen?", "Ja", "Nein", "Weitere Informationen finden Sie unter %1")>
    Public Sub HoleWarningAsksAboutHoles(ByVal Language As String, ByVal MessageNo As Integer, ByVal Text As String, ByVal Yes As String, ByVal No As String, ByVal LinkText As String)
        Dim Answers As New List(Of Integer)
        For Each Pick In {"Yes", "No", "Cancel"}
            Dim HoleWarning As New frmHoleWarning With {.nItems = 7}
            Assert.True(HoleWarning.SetUpForm(Language, MessageNo))
            HoleWarning.Show()
            AssertPictureTransparent(HoleWarning.PictureBox1)
            Assert.Equal({Text, Yes, No}, {HoleWarning.txtWarning.Text, HoleWarning.btnYes.Text, HoleWarning.btnNo.Text})
            AssertLinkedAddress(LinkText, HoleWarning.llblWarning)

            ' Controls("btn" & Pick) looks the button up by its Name among the form's direct
            ' children, giving btnYes, btnNo and btnCancel in turn.
            CType(HoleWarning.Controls("btn" & Pick), Button).PerformClick()

            Answers.Add(HoleWarning.ButtonStatus)
            Assert.False(HoleWarning.Visible)
        Next
        ' ButtonStatus is 1 for Yes, 0 for No and 2 for Cancel.
        Assert.Equal({1, 0, 2}, Answers)
    End Sub

    <Theory>
    <InlineData("english", "Your CAD software also includes the full version of this program. The full version offers many performance benefits over CWLite.", "Do you still want to process this file with CWLite?", "Search on %1 to find out more about the full version.", "Don't remind me again in this session")>
    <InlineData("japanese", "お使いの CAD ソフトウェアには、このプログラムの完全版も含まれています。完全版には、CWLite と比べてパフォーマンス面で多くの利点があります。", "それでもこのファイルを CWLite で処理しますか？", "完全版の詳細については、%1 で検索してください。", "このセッションでは今後通知しない")>
    Public Sub PremiumOffersFullVersion(ByVal Language As String, ByVal Text As String, ByVal Question As String, ByVal LinkText As String, ByVal Remind As String)
        For Each Cancelled In {False, True}
            Dim Premium As New frmPremium
            Assert.True(Premium.SetUpForm(Language))
            Premium.Show()
            AssertPictureTransparent(Premium.PictureBox1)
            Assert.Equal({Text, Question, Remind}, {Premium.lblWarning.Text, Premium.lblQuestion.Text, Premium.chkDontRemind.Text})
            AssertLinkedAddress(LinkText, Premium.lblWebAddress)
            ' The check box is set to match the pass, so DontRemind is seen both checked and
            ' unchecked; No is the answer that counts as cancelling.
            Premium.chkDontRemind.Checked = Cancelled
            Assert.Equal(Cancelled, Premium.DontRemind)

            If Cancelled Then Premium.btnNo.PerformClick() Else Premium.btnYes.PerformClick()

            Assert.Equal(Cancelled, Premium.UserCancelled)
            Assert.False(Premium.Visible)
        Next
    End Sub
End Class
