Namespace Global.ElnetoShared

    Public Module YSUtil

        Public Function YSUtil_MsgBox(ByVal prompt As String, ByVal buttons As MsgBoxStyle, ByVal title As String) As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' The running program's title: the app name that GetSetting and SaveSetting keep the settings under.
        ''' </summary>
        Public Function YSUtil_GetAppTitle() As String
            Return Global.RandomQuotesProp.My.Application.Info.Title
        End Function

        ''' <summary>
        ''' Fills theStrings with the language strings stored for the section, keyed by name.
        ''' They are kept in a settings section of their own, apart from the module's settings.
        ''' </summary>
        Public Sub YSUtil_LoadLanguageStrings(ByRef theStrings As Collection, ByVal section As String)
            theStrings = New Collection

            Dim stored(,) As String = GetAllSettings(YSUtil_GetAppTitle, section & "Language")
            If stored Is Nothing Then Exit Sub

            For i As Integer = 0 To stored.GetUpperBound(0)
                theStrings.Add(stored(i, 1), stored(i, 0))
            Next
        End Sub

        Public Function YSUtil_GetHelpForControl(ByVal helpTexts As Collection, ByVal controlName As String) As String
            Return helpTexts(controlName)
        End Function

    End Module

End Namespace
