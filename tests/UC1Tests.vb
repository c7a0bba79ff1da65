Imports ElnetoShared

''' <summary>
''' Records what the page calls on its late-bound host.
''' </summary>
Public Class TestHost
    ''' <summary>
    ''' Counts OnStatusChange calls; a fresh instance per test starts it at zero, so
    ''' EditingMarksDirtyAndTellsTheHost can expect exactly 1 after the first edit and 2 after the
    ''' second.
    ''' </summary>
    Public StatusChanges As Integer
    ''' <summary>
    ''' Each SetHotHelp call adds one entry of helpText and errorState joined by "|", so a call with
    ''' two empty strings is recorded as "|".
    ''' </summary>
    Public ReadOnly HotHelp As New List(Of String)

    Public Sub OnStatusChange()
        StatusChanges += 1
    End Sub

    Public Sub SetHotHelp(ByVal helpText As String, ByVal errorState As String)
        HotHelp.Add(helpText & "|" & errorState)
    End Sub
End Class

''' <summary>
''' Each test opens the page as its host does: by ProgId, SetHost, shown in a form.
''' </summary>
Public Class UC1Tests
    Implements IDisposable

    ''' <summary>
    ''' Section the page keeps its values under; with YSUtil_GetAppTitle as app name, the
    ''' constructor and Saved read and clear the same keys the page writes.
    ''' </summary>
    Const Section As String = "RandomQuotes"

    Private ReadOnly m_host As New TestHost
    Private ReadOnly m_form As New Form
    Private m_page As Object

    Public Sub New()
        ' Keeps a user's settings apart: every test starts from a first run.
        Try
            ' DeleteSetting raises an error when the section does not exist yet, so the empty
            ' Catch lets a clean first run go on.
            DeleteSetting(YSUtil_GetAppTitle, Section)
        Catch
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the form also disposes the page added to its Controls.
        m_form.Dispose()
    End Sub

    Private Sub OpenPage()
        ' m_page is typed Object, so every later member call on it is late bound, as in the host.
        m_page = CreateObject("UC1_NET.UC1")
        m_page.SetHost(m_host)
        m_form.Controls.Add(m_page)
        m_form.Show()
        ' Processes the messages queued by showing the form before any assertion reads the page.
        Application.DoEvents()
    End Sub

    Private Function Find(ByVal name As String) As Control
        ' Searches nested controls too; indexing (0) throws when no control has that name.
        Return CType(m_page, Control).Controls.Find(name, True)(0)
    End Function

    Private Function Saved(ByVal key As String) As String
        ' Returns "" for a key that was never written.
        Return GetSetting(YSUtil_GetAppTitle, Section, key, "")
    End Function

    Private Sub MoveMouseOver(ByVal name As String)
        ' OnMouseMove is protected on Control, so reflection calls it to raise MouseMove without a
        ' real pointer, at (1,1) with no button down.
        GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(Find(name), {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)})
    End Sub

    <Fact>
    Public Sub OpenOnFirstRunWritesAndShowsTheDefaults()
        OpenPage()

        ' The constructor deleted the section, so these values can only come from the page writing
        ' its defaults when it opens.
        Assert.Equal("0", Saved("ScanningEnabled"))
        Assert.Equal("1", Saved("ToolbarButtonWanted"))
        Assert.Equal("1", Saved("QuotesIndex"))
        Assert.EndsWith("\quotes.txt", Saved("QuotesFile"))
        Assert.Equal(CheckState.Unchecked, CType(Find("chkEnabled"), CheckBox).CheckState)
        Assert.Equal(CheckState.Checked, CType(Find("chkToolbarButtonWanted"), CheckBox).CheckState)
        Assert.Equal(Saved("QuotesFile"), Find("txtQuotesFile").Text)
        Assert.False(m_page.Dirty)
        Assert.NotEqual("", Find("Label1").Text)
        Assert.NotNull(CType(Find("cmdBrowse"), ButtonBase).Image)
    End Sub

    <Fact>
    Public Sub OpenShowsSavedValues()
        SaveSetting(YSUtil_GetAppTitle, Section, "ScanningEnabled", "1")
        SaveSetting(YSUtil_GetAppTitle, Section, "ToolbarButtonWanted", "0")
        SaveSetting(YSUtil_GetAppTitle, Section, "QuotesFile", "/saved/quotes.txt")
        OpenPage()

        Assert.Equal(CheckState.Checked, CType(Find("chkEnabled"), CheckBox).CheckState)
        Assert.Equal(CheckState.Unchecked, CType(Find("chkToolbarButtonWanted"), CheckBox).CheckState)
        Assert.Equal("/saved/quotes.txt", Find("txtQuotesFile").Text)
        Assert.False(m_page.Dirty)
    End Sub

    <Fact>
    Public Sub EditingMarksDirtyAndTellsTheHost()
        OpenPage()
        m_host.HotHelp.Clear()

        ' Setting CheckState in code raises the same change a click would; the host must then see
        ' one status change and one hot-help call with two empty strings.
        CType(Find("chkToolbarButtonWanted"), CheckBox).CheckState = CheckState.Unchecked

        Assert.True(m_page.Dirty)
        Assert.Equal(1, m_host.StatusChanges)
        Assert.Equal({"|"}, m_host.HotHelp)

        Find("txtQuotesFile").Text = "/other/quotes.txt"
        Assert.Equal(2, m_host.StatusChanges)
    End Sub

    <Fact>
    Public Sub ApplyWithAnExistingFileSavesEverythingAndRestartsTheIndex()
        Dim quotesFile As String = IO.Path.GetTempFileName()
        OpenPage()
        ' Written after OpenPage so opening cannot overwrite it; Apply is expected to reset it to
        ' "1".
        SaveSetting(YSUtil_GetAppTitle, Section, "QuotesIndex", "7")
        CType(Find("chkEnabled"), CheckBox).CheckState = CheckState.Checked
        Find("txtQuotesFile").Text = quotesFile

        m_page.Apply()

        Assert.Equal("1", Saved("ScanningEnabled"))
        Assert.Equal(quotesFile, Saved("QuotesFile"))
        Assert.Equal("1", Saved("QuotesIndex"))
        Assert.False(m_page.Dirty)
        IO.File.Delete(quotesFile)
    End Sub

    <Fact>
    Public Sub ApplyWithAMissingFileWarnsAndKeepsTheSavedPath()
        OpenPage()
        Dim savedPath As String = Saved("QuotesFile")
        CType(Find("chkToolbarButtonWanted"), CheckBox).CheckState = CheckState.Unchecked
        Find("txtQuotesFile").Text = "/no/such/quotes.txt"

        ' The warning is modal: a timer closes it and keeps its title.
        Dim warning As String = Nothing
        ' A Windows Forms timer ticks on the UI thread, so it only runs while Apply's modal
        ' warning pumps messages.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        If open IsNot m_form Then warning = open.Text : open.Close() : Exit For
                                    Next
                                End Sub
        closer.Start()
        m_page.Apply()
        closer.Dispose()

        ' The missing file is refused while the other edit, ToolbarButtonWanted "0", is still
        ' saved and Dirty cleared.
        Assert.Equal("Random Quotes File", warning)
        Assert.Equal(savedPath, Saved("QuotesFile"))
        Assert.Equal("0", Saved("ToolbarButtonWanted"))
        Assert.False(m_page.Dirty)
    End Sub

    <Fact>
    Public Sub EnabledSwitchesTheTopLevelControls()
        OpenPage()

        m_page.Enabled = False
        ' Only the page's direct children are checked, not controls nested inside them.
        Assert.All(CType(m_page, Control).Controls.Cast(Of Control), Sub(c) Assert.False(c.Enabled))

        m_page.Enabled = True
        Assert.All(CType(m_page, Control).Controls.Cast(Of Control), Sub(c) Assert.True(c.Enabled))
    End Sub

    <Fact>
    Public Sub HotHelpIsSentOncePerControlUntilReset()
        OpenPage()
        m_host.HotHelp.Clear()

        MoveMouseOver("Label1")
        MoveMouseOver("Label1")
        MoveMouseOver("txtQuotesFile")
        MoveMouseOver("cmdBrowse")
        ' The second move over Label1 adds nothing, so four moves over three controls give 3
        ' entries.
        Assert.Equal(3, m_host.HotHelp.Count)

        ' "ResetHelpText" answers "ok" and forgets which controls were shown, so cmdBrowse sends
        ' its help again.
        Assert.Equal("ok", m_page.SendPropMessage("ResetHelpText", ""))
        MoveMouseOver("cmdBrowse")
        Assert.Equal(4, m_host.HotHelp.Count)
    End Sub

End Class
