' A settings page for a random-quotes feature, shown inside a host through IModulePropAPI.
' LoadValues reads three settings from the per-user VB settings store: whether the feature is
' enabled, whether a toolbar button is wanted, and the path of the quotes file. On first run it
' writes defaults for these and for the quote index. Edits made while m_initializing is False mark
' the page dirty and call the host's OnStatusChange. Apply writes the values back and clears the
' dirty flag. Mouse moves over controls send hot-help text to the host, using the control names as
' keys.
Option Strict Off
Option Explicit On

Imports ElnetoShared
Imports ElnetoInterfaceEngine


<System.Runtime.InteropServices.ProgId("UC1_NET.UC1")> _
Partial Public Class UC1
    Implements IModulePropAPI

    ''' <summary>
    ''' Section name under the application title for every GetSetting and SaveSetting call, and for
    ''' loading language strings.
    ''' </summary>
    Const m_section As String = "RandomQuotes"
    Const m_friendlyName As String = "Random Quotes Insert"

    ''' <summary>
    ''' Late-bound, so OnStatusChange and SetHotHelp are resolved at run time. While it is Nothing,
    ''' dirty notices and hot help are not sent.
    ''' </summary>
    Dim m_host As Object
    Dim m_isDirty As Boolean
    ''' <summary>
    ''' While True, programmatic changes to controls during loading do not count as user edits.
    ''' </summary>
    Dim m_initializing As Boolean
    ''' <summary>
    ''' Holds the name of the control whose help was last sent, so repeated MouseMove events over
    ''' one control do not resend it.
    ''' </summary>
    Dim m_lastHotHelp As String
    Dim m_errorState As String
    Dim m_helpTexts As Collection
    Dim m_langStrings As Collection


    ''' <summary>
    ''' Runs for every control edit. The host is only notified outside initialization, but the error
    ''' state and hot help are refreshed in every case.
    ''' </summary>
    Private Sub SetDirty()
        On Error GoTo ErrorHandler
        If Not m_initializing Then
            m_isDirty = True

            If Not m_host Is Nothing Then
                m_host.OnStatusChange()
            End If
        End If

        RefreshErrorState()

        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, "RandomQuotes.SetDirty")
    End Sub


    Private Sub chkEnabled_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkEnabled.CheckStateChanged
        SetDirty()
    End Sub

    Private Sub chkToolbarButtonWanted_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkToolbarButtonWanted.CheckStateChanged
        SetDirty()
    End Sub

    Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowse.Click

        On Error GoTo ErrorHandler

        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath
        OpenFileDialog1.FileName = "quotes.txt"
        OpenFileDialog1.DefaultExt = "txt"
        OpenFileDialog1.Title = "Choose a quotes file"
        OpenFileDialog1.Filter = "Text Files (*.txt)|*.txt"
        OpenFileDialog1.CheckFileExists = True

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtQuotesFile.Text = OpenFileDialog1.FileName
            SetDirty()
        End If

        Exit Sub

ErrorHandler:

    End Sub

    Private Sub txtQuotesFile_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQuotesFile.TextChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' Order matters: values are loaded before help keys exist. The dirty flag is reset at the end
    ''' because LoadValues clears m_initializing early.
    ''' </summary>
    Private Sub UserControl_Show() Handles MyBase.Load

        On Error GoTo ErrorHandler

        m_initializing = True

        LoadValues()

        YSUtil_LoadLanguageStrings(m_langStrings, m_section)
        LoadHelpText()
        SetControlsWithLocalStrings()
        RefreshErrorState()

        ' Discards any dirty mark set by events fired after LoadValues cleared m_initializing.
        m_isDirty = False
        m_initializing = False

        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, "RandomQuotes.UserControl_Show")
    End Sub

    ''' <summary>
    ''' Drops references to the host and help collection when the control is disposed.
    ''' </summary>
    Private Sub UserControl_Terminate() Handles MyBase.Disposed
        m_helpTexts = Nothing
        m_host = Nothing
    End Sub

    Public Sub SetHost(ByRef theHost As Object) Implements IModulePropAPI.SetHost
        m_host = theHost
    End Sub

    ''
    ''  Return true if anything on this property page is dirty
    ''
    Public ReadOnly Property Dirty() As Boolean Implements IModulePropAPI.Dirty
        Get
            Dirty = m_isDirty
        End Get
    End Property

    Public WriteOnly Property Enabled() As Boolean Implements IModulePropAPI.Enabled
        Set(ByVal Value As Boolean)

            ' Enables or disables every child control together, for example when the host greys
            ' out the page.
            For Each control In Controls
                control.Enabled = Value
            Next
        End Set
    End Property

    Public Sub Apply() Implements IModulePropAPI.Apply

        ' CheckState is saved as its numeric value, so a checked box is stored as "1" and an
        ' unchecked box as "0".
        SaveSetting(YSUtil_GetAppTitle, m_section, "ScanningEnabled", chkEnabled.CheckState)
        SaveSetting(YSUtil_GetAppTitle, m_section, "ToolbarButtonWanted", chkToolbarButtonWanted.CheckState)

        ' The path and index are saved only for an existing file. Otherwise the stored path stays
        ' as it was, yet the dirty flag below is still cleared.
        If My.Computer.FileSystem.FileExists(txtQuotesFile.Text) Then

            SaveSetting(YSUtil_GetAppTitle, m_section, "QuotesFile", txtQuotesFile.Text)
            ' Restarts the quote index at 1 each time a valid file is applied.
            SaveSetting(YSUtil_GetAppTitle, m_section, "QuotesIndex", "1")

        Else

            MsgBox("Could not find file '" & txtQuotesFile.Text & "'", Title:="Random Quotes File")

        End If


        m_isDirty = False

    End Sub

    Public Sub LoadValues() Implements IModulePropAPI.LoadValues

        On Error GoTo ErrorHandler

        m_initializing = True

        Dim progress As Integer
        Dim quotesFilePath As String = GetSetting(YSUtil_GetAppTitle, m_section, "QuotesFile", "Not Found")
        progress = 4

        ' The sentinel "Not Found" means no path has been stored yet. The defaults are then
        ' enabled "0", toolbar button "1", index "1", and quotes.txt beside the executable.
        If quotesFilePath = "Not Found" Then

            SaveSetting(YSUtil_GetAppTitle, m_section, "ScanningEnabled", "0")
            SaveSetting(YSUtil_GetAppTitle, m_section, "ToolbarButtonWanted", "1")
            SaveSetting(YSUtil_GetAppTitle, m_section, "QuotesIndex", "1")
            quotesFilePath = My.Application.Info.DirectoryPath & "\quotes.txt"
            SaveSetting(YSUtil_GetAppTitle, m_section, "QuotesFile", quotesFilePath)

        End If

        progress = 6
        ' Option Strict Off converts the stored string implicitly, so "1" becomes Checked.
        chkEnabled.CheckState = GetSetting(YSUtil_GetAppTitle, m_section, "ScanningEnabled", "0")
        progress = 8
        chkToolbarButtonWanted.CheckState = GetSetting(YSUtil_GetAppTitle, m_section, "ToolbarButtonWanted", "1")
        progress = 8
        ' Read back from the store, so a path defaulted above shows up here.
        txtQuotesFile.Text = GetSetting(YSUtil_GetAppTitle, m_section, "QuotesFile", "Not Found")

        m_initializing = False

        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, "RandomQuotes.LoadValues")

    End Sub

    Public Function SendPropMessage(ByRef theMessage As String, ByRef theData As String) As String Implements IModulePropAPI.SendPropMessage

        ' Clearing the remembered control makes the next hover resend its help, even over the same
        ' control.
        If theMessage = "ResetHelpText" Then
            m_lastHotHelp = ""
        End If

        ' Answers "ok" for every message, known or not.
        SendPropMessage = "ok"

    End Function

    Private Sub RefreshErrorState()

        ' Clears the error text, then an empty control name makes HandleMouseMove send empty help
        ' with that state.
        m_errorState = ""
        HandleMouseMove("")

    End Sub

    Private Sub SetControlsWithLocalStrings()

    End Sub

    Private Sub HandleMouseMove(ByRef theControlName As String)

        Dim helpText As String = ""

        If Not m_host Is Nothing Then

            ' An empty name is the reset case: forget the last control and push blank help.
            If theControlName = "" Then

                m_lastHotHelp = ""
                m_host.SetHotHelp(helpText, m_errorState)

            ElseIf m_lastHotHelp <> theControlName Then

                ' Only a change of control triggers a lookup and a host call.
                m_lastHotHelp = theControlName

                helpText = YSUtil_GetHelpForControl(m_helpTexts, theControlName)
                m_host.SetHotHelp(helpText, m_errorState)

            End If

        End If

    End Sub

    Private Sub LoadHelpText()

        ' Rebuilt on each load. Help is keyed by control name. Collection.Add raises an error on a
        ' duplicate key, so each control may appear only once.
        m_helpTexts = New Collection

        m_helpTexts.Add("", Label4.Name)
        m_helpTexts.Add("", Label2.Name)
        m_helpTexts.Add("", chkToolbarButtonWanted.Name)
        m_helpTexts.Add("", cmdBrowse.Name)
        m_helpTexts.Add("", txtQuotesFile.Name)
        m_helpTexts.Add("", Label1.Name)
        m_helpTexts.Add("", Label5.Name)
        m_helpTexts.Add("", chkEnabled.Name)

    End Sub

    ''' <summary>
    ''' Each MouseMove handler passes its own control name to HandleMouseMove.
    ''' </summary>
    Private Sub Label4_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseMove
        HandleMouseMove(Label4.Name)
    End Sub

    Private Sub Label2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
        HandleMouseMove(Label2.Name)
    End Sub

    Private Sub chkToolbarButtonWanted_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkToolbarButtonWanted.MouseMove
        HandleMouseMove(chkToolbarButtonWanted.Name)
    End Sub

    Private Sub cmdBrowse_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles cmdBrowse.MouseMove
        HandleMouseMove(cmdBrowse.Name)
    End Sub

    Private Sub txtQuotesFile_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles txtQuotesFile.MouseMove
        HandleMouseMove(txtQuotesFile.Name)
    End Sub

    Private Sub Label1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        HandleMouseMove(Label1.Name)
    End Sub

    Private Sub Label5_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseMove
        HandleMouseMove(Label5.Name)
    End Sub

    'UPGRADE_WARNING: Event chkEnabled.MouseMove may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub chkEnabled_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles chkEnabled.MouseMove
        HandleMouseMove(chkEnabled.Name)
    End Sub
End Class
