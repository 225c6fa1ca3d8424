''' <summary>
''' The example host: loads the Outlook stand-in from the store file named on the command line,
''' creates the property page by its ProgId, hands itself to the page and shows it with OK, Cancel
''' and Apply, the page's hot help under it.
''' </summary>
Public Class HostForm
    Inherits Form

    Private ReadOnly m_outlook As Microsoft.Office.Interop.Outlook.Application
    ''' <summary>
    ''' Held as Object, so the page's members are bound by name at run time.
    ''' </summary>
    Private ReadOnly m_page As Object
    Private ReadOnly lblHotHelp As New Label() With {.Dock = DockStyle.Bottom, .Height = 48}
    Private WithEvents chkModuleEnabled As New CheckBox() With {.Text = "Module enabled", .Checked = True, .AutoSize = True}
    Private WithEvents cmdReset As New Button() With {.Text = "Reset"}
    Private WithEvents cmdApply As New Button() With {.Text = "Apply", .Enabled = False}
    Private WithEvents cmdCancel As New Button() With {.Text = "Cancel"}
    Private WithEvents cmdOK As New Button() With {.Text = "OK"}

    Public Shared Sub Main(ByVal args() As String)
        ' args(0) is the store file the Outlook object reads; started with no argument, this
        ' throws before any window opens.
        Application.Run(New HostForm(New Microsoft.Office.Interop.Outlook.Application(args(0))))
    End Sub

    Public Sub New(ByVal outlook As Microsoft.Office.Interop.Outlook.Application)
        Dim buttons As New FlowLayoutPanel() With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}

        m_outlook = outlook
        m_page = CreateObject("UC1_NET.UC1")
        ' The page gets this form before it is docked, so it can call back OnStatusChange and
        ' SetHotHelp and read OutlookApplication.
        m_page.SetHost(Me)
        m_page.Dock = DockStyle.Fill

        Text = "Distribution List Manager"
        ClientSize = New Size(480, 482)
        ' With right-to-left flow the first control lands rightmost: Apply sits at the right edge
        ' and the check box at the left.
        buttons.Controls.AddRange(New Control() {cmdApply, cmdCancel, cmdOK, cmdReset, chkModuleEnabled})
        ' The page goes first in the z-order, so it is docked last and fills the space left by the
        ' bottom-docked buttons and, above them, the help label.
        Controls.AddRange(New Control() {m_page, lblHotHelp, buttons})
    End Sub

    Public ReadOnly Property OutlookApplication() As Object
        Get
            Return m_outlook
        End Get
    End Property

    Public Sub OnStatusChange()
        cmdApply.Enabled = m_page.Dirty
    End Sub

    ''' <summary>
    ''' errorState is ignored.
    ''' </summary>
    Public Sub SetHotHelp(ByVal toolTip As String, ByVal errorState As String)
        lblHotHelp.Text = toolTip
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        m_page.Apply()
        Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdApply.Click
        m_page.Apply()
        ' Dirty is read again so that Apply greys out once the page has saved.
        OnStatusChange()
    End Sub

    Private Sub cmdReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdReset.Click
        m_page.LoadValues()
        OnStatusChange()
    End Sub

    Private Sub chkModuleEnabled_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkModuleEnabled.CheckedChanged
        m_page.Enabled = chkModuleEnabled.Checked
    End Sub

End Class
