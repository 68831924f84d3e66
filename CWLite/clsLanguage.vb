<System.Runtime.InteropServices.ProgId("clsLanguage_NET.clsLanguage")> Public Class clsLanguage

    Dim Language As String
    Dim LangOffset As Short
    Dim ResMan As System.Resources.ResourceManager

    ' Return Language string from Language File

    Public Sub New()
        ResMan = New System.Resources.ResourceManager("CWLite.resLanguage", System.Reflection.Assembly.GetExecutingAssembly)
    End Sub

    Public Property CurrentLanguage() As String

        Get
            Return Language
        End Get
        Set(ByVal Value As String)
            Language = Value
            ' Until this is set the offset is 0, and lookups use the bare resID.
            LangOffset = SetOffset(Value)
        End Set

    End Property

    Public Function RetLangTokenStr(ByVal resID As Short, ByRef ArrayIn() As String) As String

        ' This function returns a string (with the proper token replaced) from 
        ' the language resource file.
        ' For example, if I use the string (below) the function will return the
        ' string 'CWLite will process the 60 mil board "Board1" with 5.0 mil traces':
        '   RetLangTokenStr(resId%, Array("60", "Board1", "5.0"))
        ' This string has been stored with the following definition:
        ' "CWLite will process the %1 mil board ""%2"" with %3 mil traces"
        ' Each %n is replaces with the appropriate entry in the array (%1 = ArrayIn[0], %2 = ArrayIn[1], etc.)

        On Error GoTo RetStrError

        ' The addition runs before the concatenation, so German with resID 33 reads key "r633".
        RetLangTokenStr = ResMan.GetString("r" & resID + LangOffset)
        RetLangTokenStr = ReplaceStrings(RetLangTokenStr, ArrayIn)

        Exit Function


RetStrError:

        Return ("Error: No Language File")

    End Function

    ''' <summary>
    ''' Unlike RetLangTokenStr, this has no error handler, so failures reach the caller.
    ''' </summary>
    Public Function RetLangStr(ByVal resID As Short) As String

        ' Return the string defined in the language's resource file.
        ' Again, the offset isn't added here -- it is added inside the
        ' resource file at the appropriate place. 
        '
        ' Non-English languages have a constant added to the resID.

        RetLangStr = ResMan.GetString("r" & resID + LangOffset)

    End Function

    Private Function SetOffset(ByVal LanguageIn As String) As Short

        ' This function tests for the language (current) and sets the offset
        ' variable appropriately.  Offsets are listed below, English is base:

        On Error GoTo SetOffsetError

        ' Matching ignores case. A null name or an unknown language gets 100, the same block as
        ' English. Blocks are 100 apart, so resIDs must stay below 100.
        Select Case LanguageIn.ToUpper()
            Case "CHINESE"
                Return 200
            Case "CHINESE-SIMPLIFIED"
                Return 300
            Case "CZECH"
                Return 400
            Case "FRENCH"
                Return 500
            Case "GERMAN"
                Return 600
            Case "ITALIAN"
                Return 700
            Case "JAPANESE"
                Return 800
            Case "KOREAN"
                Return 900
            Case "POLISH"
                Return 1000
            Case "RUSSIAN"
                Return 1100
            Case "SPANISH"
                Return 1200
            Case "PORTUGUESE-BRAZILIAN"
                Return 1300
            Case "TURKISH"
                Return 1400
            Case Else
                Return 100
        End Select

SetOffsetError:

        Return 100

    End Function

    Private Function ReplaceStrings(ByVal StringIn As String, ByRef ArrayIn() As String) As String

        ' This function replaces the tokens in the string (%1 or %302, etc.) with 
        ' the values in the ArrayIn.

        Dim i As Short
        Dim iUBound As Short

        Dim ReturnString As String

        ReturnString = StringIn

        ' An empty array gives a count of 0, and the string is returned unchanged.
        iUBound = UBound(ArrayIn) + 1

        For i = 1 To iUBound

            ' Tokens are replaced in order %1, %2 and so on, each only at its first occurrence, so
            ' a value that contains a later token gets that token replaced too.
            ReturnString = Replace(ReturnString, "%" & i, ArrayIn(i - 1), 1, 1, CompareMethod.Text)

        Next

        Return ReturnString

    End Function

End Class
