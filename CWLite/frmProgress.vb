''' <summary>
''' Shows a build's progress in a progress bar and status bar, asks the user for a library file
''' path, and turns a close request into a stop flag that the caller reads. The caller sets the
''' language first, which also fills the caption used by the form's message boxes. It then feeds
''' ShowProgress and FeedbackText as work advances and polls StopState. Closing the window before
''' StopState is set asks for confirmation: Yes sets the flag, and No keeps the form open.
''' </summary>
Public Class frmProgress
    Inherits System.Windows.Forms.Form

    Private LangObj As New clsLanguage
    Private AppName As String
    ''' <summary>
    ''' Shared between the caller and the Closing handler; True means work should stop or has been
    ''' confirmed finished, so a later close needs no confirmation.
    ''' </summary>
    Private UserStop As Boolean

    Public Declare Function SetParent Lib "user32" (ByVal hWndChild As Integer, ByVal hWndNewParent As Integer) As Long


    ''' <summary>
    ''' Resets the bar, both status panels and the stop flag each time the form loads.
    ''' </summary>
    Private Sub frmProgress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        prgBuild.Value = 0
        sbStatusBar.Panels.Item(0).Text = ""
        sbStatusBar.Panels.Item(1).Text = "0/0"

        UserStop = False

    End Sub

    Public Property StopState() As Boolean
        Get
            StopState = UserStop
        End Get
        Set(ByVal Value As Boolean)
            UserStop = Value
        End Set
    End Property

    Public Function SetLanguage(ByVal LanguageIn As String) As Boolean

        ' Any failure while switching language or reading string 1 makes the function return False
        ' and leaves the caption as it was.
        On Error GoTo ExitSL

        LangObj.CurrentLanguage = LanguageIn
        AppName = LangObj.RetLangStr(1)
        Me.Text = AppName

        SetLanguage = True
        Exit Function

ExitSL:
        SetLanguage = False

    End Function


    Public Sub FeedbackText(ByVal TextIn As String)

        sbStatusBar.Panels.Item(0).Text = TextIn

    End Sub


    Public Function PromptLibraryFile(ByVal FilenameIn As String) As String

        Dim MsgResult As MsgBoxResult
        Dim MsgText(0) As String
        Dim MsgString As String

        MsgText(0) = FilenameIn
        MsgString = LangObj.RetLangTokenStr(3, MsgText)
        MsgResult = MsgBox(MsgString, _
                    MsgBoxStyle.Question Or _
                    MsgBoxStyle.OkCancel Or _
                    MsgBoxStyle.AbortRetryIgnore, AppName)

        ' The file dialog opens only for a Yes result; every other answer returns an empty string.
        If MsgResult = MsgBoxResult.Yes Then

            diaOpenFile.InitialDirectory = FilenameIn
            diaOpenFile.Title = LangObj.RetLangStr(4)
            diaOpenFile.Filter = "IDF Library Files (*.emp;*.lib;*.pro;*.ldf;*.idl)|*.emp;*.lib;*.pro;*.ldf;*.idl"
            ' Clearing the name first means a cancelled file dialog also returns an empty string.
            diaOpenFile.FileName = ""
            diaOpenFile.ShowDialog()


            PromptLibraryFile = diaOpenFile.FileName

        Else

            PromptLibraryFile = ""

        End If

    End Function

    Public Sub ShowProgress(ByVal Current As Double, ByVal Total As Double)

        ' Maximum is set before Value so a rising total never leaves Value above it;
        ' ShowProgress(3, 10) shows the bar at 3 of 10 and the panel at "3/10". CInt rounds, so
        ' the bar can differ slightly from the panel, which shows the raw doubles.
        prgBuild.Maximum = CInt(Total)
        prgBuild.Value = CInt(Current)
        sbStatusBar.Panels.Item(1).Text = Current & "/" & Total

    End Sub

    Public Function FormChildofSW(ByVal AppHandle As Integer) As Boolean

        On Error GoTo FCOSWErr

        ' Makes the given window the parent of this form's window; the result is True whenever the
        ' call raises no error.
        Call SetParent(Me.Handle.ToInt32, AppHandle)
        FormChildofSW = True
        Exit Function

FCOSWErr:
        FormChildofSW = False

    End Function

    Private Sub frmProgress_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Once StopState is True, the form closes without asking.
        If StopState = False Then

            Dim mResult As MsgBoxResult

            ' No is the default button, so pressing Enter keeps the work running and the form
            ' open.
            mResult = MsgBox(LangObj.RetLangStr(20), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, AppName)

            If mResult = MsgBoxResult.Yes Then
                StopState = True
            Else
                eventArgs.Cancel = True
            End If

        End If

    End Sub
End Class
