' Asks for a board thickness in a chosen unit and hands it back in millimetres. The caller sets
' the default unit before the form loads, because Load reads it to preselect the unit list. The
' caller also calls SetLanguage to fill the captions and tooltips. Key filtering in the text box
' and parsing on Accept together limit input to a plain decimal number. After the form closes,
' GetBoardThickness returns the converted value, -1 after Cancel, or 0 if the form was closed
' another way.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class frmPrompt
	Inherits System.Windows.Forms.Form

    Private LangObj As New clsLanguage
    Private AppName As String
    Private BoardThickness As Double
    ''' <summary>
    ''' These are the characters the thickness box accepts besides Backspace. Both separators are
    ''' allowed because Accept treats either one as the decimal point.
    ''' </summary>
    Private Const MetNumbers As String = "0123456789.,"

    Public Declare Function SetParent Lib "user32" (ByVal hWndChild As Integer, ByVal hWndNewParent As Integer) As Long

    Private DefaultUnits As Byte

    Private Sub frmPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetItemString(cboBoardUnits, 0, "MM")
        SetItemString(cboBoardUnits, 1, "THOU")
        SetItemString(cboBoardUnits, 2, "MILS")
        SetItemString(cboBoardUnits, 3, "INCH")

        ' Only the MM unit preselects index 0; every other default value preselects THOU.
        Select Case DefaultUnits
            Case cw5UDTDEF.clsUDTDEF.IDFUnits.iuMM
                cboBoardUnits.SelectedIndex = 0
            Case Else
                cboBoardUnits.SelectedIndex = 1
        End Select

        BoardThickness = 0
        txtBoardThickness.Text = "0"

    End Sub

    Public Sub SetDefaultUnits(ByVal BoardUnits As Byte)

        DefaultUnits = BoardUnits

    End Sub

    Public Function SetLanguage(ByVal LanguageIn As String) As Boolean

        On Error GoTo ExitSL

        LangObj.CurrentLanguage = LanguageIn
        AppName = LangObj.RetLangStr(1)
        Me.Text = AppName

        fmPrompt.Text = LangObj.RetLangStr(21) & " "
        cmdAccept.Text = LangObj.RetLangStr(22)
        ToolTip1.SetToolTip(cmdAccept, LangObj.RetLangStr(23))
        cmdCancel.Text = LangObj.RetLangStr(24)
        ToolTip1.SetToolTip(cmdCancel, LangObj.RetLangStr(25))
        ToolTip1.SetToolTip(cboBoardUnits, LangObj.RetLangStr(26))

        SetLanguage = True
        Exit Function

ExitSL:
        SetLanguage = False

    End Function

    ''' <summary>
    ''' Read this after the form has closed; -1 marks a cancel, so callers should test for it before
    ''' using the value.
    ''' </summary>
    Public Function GetBoardThickness() As Double

        GetBoardThickness = BoardThickness

    End Function

    Public Function FormChildofSW(ByVal AppHandle As Integer) As Boolean

        On Error GoTo FCOSWErr

        Call SetParent(Me.Handle.ToInt32, AppHandle)
        FormChildofSW = True
        Exit Function

FCOSWErr:
        FormChildofSW = False

    End Function

    Private Sub CmdAccept_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAccept.Click

        ' An empty box, or one that holds no number, leaves the dialog open and the value unchanged.
        ' Either "." or "," is taken as the decimal separator, whatever the culture.
        Dim Typed As Double
        ' AllowDecimalPoint alone rejects signs, spaces and thousands separators, so "1,6" becomes
        ' 1.6 but "1.600,5" fails.
        If Not Double.TryParse(Replace(txtBoardThickness.Text, ",", "."), Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, Typed) Then Exit Sub

        ' Indexes follow the order in which Load adds the units. THOU and MILS both mean a
        ' thousandth of an inch, so 62 mils gives 62 × 0.0254 = 1.5748 mm, as does 0.062 inch ×
        ' 25.4. An index of -1 matches no case and closes the form with the previous value.
        Select Case cboBoardUnits.SelectedIndex
            Case 0
                BoardThickness = Typed
            Case 1
                BoardThickness = Typed * 0.0254
            Case 2
                BoardThickness = Typed * 0.0254
            Case 3
                BoardThickness = Typed * 25.4
        End Select

        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        ' -1 cannot come from Accept, which rejects a minus sign, so it marks a cancel
        ' unambiguously.
        BoardThickness = -1
        Me.Close()

    End Sub

    Private Sub txtBoardThickness_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBoardThickness.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

        ' Backspace passes so entries can still be edited.
        If KeyAscii <> Keys.Back Then

            ' Any character outside MetNumbers is zeroed here and then swallowed by setting
            ' Handled.
            If InStr(MetNumbers, Chr(KeyAscii)) = 0 Then

                KeyAscii = 0

            Else

            End If

        Else

        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class
