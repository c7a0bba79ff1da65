' Stand-in for the host program that loads a module's property page. It does the host's part and
' no more: it creates the page by ProgId, hands itself to it with SetHost, shows it, and offers
' Apply and a "Module enabled" switch. The page calls OnStatusChange and SetHotHelp back.

Public Class Host
    Inherits Form

    Private ReadOnly m_page As Object
    Private ReadOnly m_help As New Label With {.Location = New Point(10, 405), .Size = New Size(460, 30)}
    Private WithEvents m_apply As New Button With {.Text = "Apply", .Location = New Point(395, 440), .Enabled = False}
    Private WithEvents m_moduleEnabled As New CheckBox With {.Text = "Module enabled", .Location = New Point(10, 440), .AutoSize = True, .Checked = True}

    Public Shared Sub Main()
        Application.Run(New Host)
    End Sub

    Public Sub New()
        Text = "Random Quotes"
        ClientSize = New Size(480, 470)

        m_page = CreateObject("UC1_NET.UC1")
        m_page.SetHost(Me)
        AddHandler CType(m_page, Control).MouseLeave, AddressOf Page_MouseLeave

        Controls.Add(m_page)
        Controls.Add(m_help)
        Controls.Add(m_apply)
        Controls.Add(m_moduleEnabled)
    End Sub

    Public Sub OnStatusChange()
        m_apply.Enabled = m_page.Dirty
    End Sub

    Public Sub SetHotHelp(ByVal helpText As String, ByVal errorState As String)
        m_help.Text = helpText & vbCrLf & errorState
    End Sub

    Private Sub m_apply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_apply.Click
        m_page.Apply()
        m_apply.Enabled = m_page.Dirty
    End Sub

    Private Sub m_moduleEnabled_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles m_moduleEnabled.CheckedChanged
        m_page.Enabled = m_moduleEnabled.Checked
    End Sub

    ' The page also raises MouseLeave when the mouse moves onto one of its own controls.
    Private Sub Page_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        If m_page.ClientRectangle.Contains(m_page.PointToClient(Cursor.Position)) Then Exit Sub

        m_help.Text = ""
        m_page.SendPropMessage("ResetHelpText", "")
    End Sub

End Class
