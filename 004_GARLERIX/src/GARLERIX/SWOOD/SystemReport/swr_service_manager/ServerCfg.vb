' Windows Forms settings window that edits the report server's configuration and controls the
' Windows service that runs the server executable. Control events write each edit straight into
' m_server_config. Save persists it, and InitFromConfig then redisplays every value from it.
' Starting the server saves first, checks the reports folder, creates the service with sc.exe if
' it is missing, adds a firewall rule with netsh if none lists the port, and then starts the
' service through a ServiceController. The tray icon menu is rebuilt each time it opens. While the
' window is visible, a timer polls the service status every two seconds.
Imports System.ComponentModel
Imports System.IO
Imports System.ServiceProcess
Imports GARLERIX.SWOOD.SystemReport.swr_shared_lib
Imports Microsoft.Extensions.Logging
Imports NetFwTypeLib

Namespace GARLERIX.SWOOD.SystemReport.swr_service_manager
Public Class ServerCfg

    ''' <summary>
    ''' One name serves as the service name looked up by ServiceController, the name given to sc.exe
    ''' create and failure, and the name of the firewall rule added by OpenPort.
    ''' </summary>
    Const SERVICE_NAME As String = "Report Server Service"

    ''' <summary>
    ''' This instance is replaced after CreateService and on every IsServiceRunning call, so each
    ''' status check works from a new controller.
    ''' </summary>
    Private m_SRVController As New ServiceProcess.ServiceController(SERVICE_NAME)

    ''' <summary>
    ''' Holds the level as loaded from the configuration, and InitLogLevelsComboBox uses it to
    ''' preselect the combo box.
    ''' </summary>
    Private m_initialLogLevel As LogLevel = LogLevel.None

    ''' <summary>
    ''' Read by value_reports_folder_Paint to draw the red border; only InitReportsFolderLabelValue
    ''' updates it.
    ''' </summary>
    Private m_reportsFolderDefined As Boolean = False

    Public Const HELP_URL As String = "https://support.example/CRM_ARTICLES/public/report/#sharing-local-server"

    ''' <summary>
    ''' The server executable must sit in the application's base directory; this path becomes the
    ''' binpath of the created service.
    ''' </summary>
    Private ReadOnly ServiceExePath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GARLERIX.SWOOD.SystemReport.swr_server.exe")
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' The ReadOnly dictionary must be filled here, before InitLogLevelsComboBox binds it and
        ' SetComboBoxLogLevel indexes into it.
        LogLevels = GetLogLevels()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        m_server_config = New ServerConfiguration
        m_initialLogLevel = m_server_config.LogLevel


        tsb_save.ToolTipText = My.Resources.strSave
        tsb_help.ToolTipText = My.Resources.strHelp
        logs_gb.Text = "         " & My.Resources.strLogs

        ToolTipMgr.SetToolTip(value_port, My.Resources.strPortToolTip)
        ToolTipMgr.SetToolTip(value_reports_folder, My.Resources.strReportsFolderToolTip)
        ToolTipMgr.SetToolTip(value_logs_folder, My.Resources.strLogsFolderToolTip)


        ToolTipMgr.SetToolTip(button_logs_folder, My.Resources.strLogsFolderBtnToolTip)
        ToolTipMgr.SetToolTip(button_reports_folder, My.Resources.strReportsFolderBtnToolTip)
        ToolTipMgr.SetToolTip(button_toggle_server, My.Resources.strStartServer)
        ToolTipMgr.SetToolTip(button_restart, My.Resources.strRestartServer)
        ToolTipMgr.SetToolTip(button_copy_url, My.Resources.strCopyURL)


        ToolTipMgr.SetToolTip(link_label_url, My.Resources.strOpenInBrowser)

        label_port.Text = My.Resources.strServerPort & " *"
        label_reports_folder.Text = My.Resources.strReportsFolder & " *"
        label_logs_folder.Text = My.Resources.strLogsFolder

        label_url.Text = My.Resources.strServerURL

        label_log_level.Text = My.Resources.strLogLevel

        server_status.ForeColor = Color.Red

        InitLogLevelsComboBox()

        InitFromConfig()


        tsmi_version.Text = $"{My.Resources.strVersion}: {1.0}"
        tsmi_help.Text = My.Resources.strHelp


    End Sub

    ''' <summary>
    ''' Redisplays every configured value and the service state. It runs at construction and after
    ''' every Save, so the form matches what was persisted.
    ''' </summary>
    Private Sub InitFromConfig()

        InitReportsFolderLabelValue()
        InitLogsFolderLabelValue()
        InitPortValue()
        InitURLLinkValue()
        Init_Notif_Icon_CMS()
        CheckToggleServer()
        SetSizes()

    End Sub

    ''' <summary>
    ''' Rebuilds the tray menu from scratch on every opening. InitURLLinkValue runs first so the
    ''' copy item's caption shows the current port. Old items and their images are disposed because
    ''' each rebuild creates new images from the resource streams.
    ''' </summary>
    Private Sub Init_Notif_Icon_CMS()

        InitURLLinkValue()

        cms_notif_icon.SuspendLayout()
        For Each oldItem As ToolStripItem In cms_notif_icon.Items.Cast(Of ToolStripItem).ToList()
            oldItem.Image?.Dispose()
            oldItem.Dispose()
        Next
        cms_notif_icon.Items.Clear()

        ' Each item's Name is one of the constants below, which cms_notif_icon_ItemClicked matches
        ' to pick the action.
        Dim tmpItem As New ToolStripMenuItem With {
           .Text = $"{My.Resources.strCopyURL} '{link_label_url.Text}'",
           .Name = COPY_URL,
           .Image = My.Resources.swStyleBlueu_PNG_COPY_20_PNG,
           .ImageScaling = ToolStripItemImageScaling.SizeToFit
        }
        cms_notif_icon.Items.Add(tmpItem)

        Dim addItem = New ToolStripMenuItem With {
           .Text = My.Resources.strConfigure,
           .Name = OPEN_CFG,
           .Image = System.Drawing.Image.FromStream(New MemoryStream(My.Resources.SETTINGS_20_PNG))
        }
        cms_notif_icon.Items.Add(addItem)

        addItem = New ToolStripMenuItem With {
           .Text = My.Resources.strOpenInBrowser,
           .Name = OPEN_IN_BROWSER,
           .Image = System.Drawing.Image.FromStream(New MemoryStream(My.Resources.BROWSER_20_PNG))
        }
        cms_notif_icon.Items.Add(addItem)

        addItem = New ToolStripMenuItem With {
           .Text = My.Resources.strRestartServer,
           .Name = RESTART,
           .Image = System.Drawing.Image.FromStream(New MemoryStream(My.Resources.RESTART_20_PNG))
        }
        cms_notif_icon.Items.Add(addItem)


        addItem = New ToolStripMenuItem With {
           .Text = My.Resources.strStopAndQuit,
           .Name = QUIT,
           .Image = System.Drawing.Image.FromStream(New MemoryStream(My.Resources.CANCEL_20_PNG))
        }
        cms_notif_icon.Items.Add(addItem)

        cms_notif_icon.ResumeLayout()

    End Sub

    Private ReadOnly LogLevels As Dictionary(Of LogLevel, String)

    ''' <summary>
    ''' Binds the combo box to the dictionary's KeyValuePair entries, so Key holds the LogLevel and
    ''' Value holds the displayed text.
    ''' </summary>
    Private Sub InitLogLevelsComboBox()
        combobox_log_level.DataSource = LogLevels.ToList

        combobox_log_level.ValueMember = "Key"

        combobox_log_level.DisplayMember = "Value"

        SetComboBoxLogLevel(m_initialLogLevel)

    End Sub

    ''' <summary>
    ''' Selection works by value equality of the KeyValuePair structure. Indexing LogLevels throws
    ''' KeyNotFoundException for a level outside the five listed, such as Debug or Trace.
    ''' </summary>
    Private Sub SetComboBoxLogLevel(ByVal logLevel As LogLevel)
        combobox_log_level.SelectedItem = New KeyValuePair(Of LogLevel, String)(logLevel, LogLevels(logLevel))
    End Sub

    Private Function GetLogLevels() As Dictionary(Of LogLevel, String)
        Return New Dictionary(Of LogLevel, String) From {
            {LogLevel.None, LogLevel.None.DisplayName},
            {LogLevel.Information, LogLevel.Information.DisplayName},
            {LogLevel.Warning, LogLevel.Warning.DisplayName},
            {LogLevel.Error, LogLevel.Error.DisplayName},
            {LogLevel.Critical, LogLevel.Critical.DisplayName}
        }
    End Function

    ''' <summary>
    ''' Clearing ActiveControl takes focus away from the current editor, so a value still being
    ''' typed (for example in value_port) is committed to m_server_config before it is saved.
    ''' </summary>
    Private Sub Save()
        ActiveControl = Nothing

        m_server_config.Save()

        InitFromConfig()

    End Sub

    ''' <summary>
    ''' Sets the toggle image, status colour, text and tooltip from the live service state. It is
    ''' called by the timer, after a stop or start, and from InitFromConfig.
    ''' </summary>
    Private Sub CheckToggleServer()

        server_status.SuspendLayout()

        If IsServiceRunning() Then

            button_toggle_server.Image = My.Resources.toggle_on

            server_status.ForeColor = Color.FromArgb(0, 153, 28)

            server_status.Text = My.Resources.strServerRunning

            ToolTipMgr.SetToolTip(button_toggle_server, My.Resources.strStopServer)


        Else

            button_toggle_server.Image = My.Resources.toggle_off
            server_status.ForeColor = Color.Red

            server_status.Text = My.Resources.strServerStopped

            ToolTipMgr.SetToolTip(button_toggle_server, My.Resources.strStartServer)
        End If

        server_status.ResumeLayout()


    End Sub

    Private Sub InitReportsFolderLabelValue()
        value_reports_folder.Text = m_server_config.ReportsFolder
        ' Also recomputes the flag that makes value_reports_folder_Paint draw a red border.
        m_reportsFolderDefined = m_server_config.IsReportsFolderDefined()
    End Sub

    Private Sub InitLogsFolderLabelValue()
        value_logs_folder.Text = m_server_config.LogsFolder
    End Sub

    Private Sub InitPortValue()
        value_port.Value = m_server_config.Port
    End Sub

    Private Sub InitURLLinkValue()
        link_label_url.Text = $"http://{Net.Dns.GetHostName()}:{m_server_config.Port}"
    End Sub

    Const COPY_URL As String = "COPY_URL"
    Const OPEN_CFG As String = "OPEN_CFG"
    Const OPEN_IN_BROWSER As String = "OPEN_IN_BROWSER"
    Const QUIT As String = "QUIT"
    Const RESTART As String = "RESTART"

    ''' <summary>
    ''' Dispatches on the item Name set in Init_Notif_Icon_CMS; names matching none of the cases are
    ''' ignored.
    ''' </summary>
    Private Sub cms_notif_icon_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cms_notif_icon.ItemClicked
        Select Case e.ClickedItem.Name
            Case COPY_URL : CopyURL()
            Case OPEN_CFG : Me.Show()
            Case OPEN_IN_BROWSER : OpenInBrowser()
            Case QUIT : QuitApp()
            Case RESTART : RestartServer()
        End Select
    End Sub

    ''' <summary>
    ''' Stops the service before leaving, so quitting from the tray also ends the server.
    ''' </summary>
    Private Sub QuitApp()
        StopServer()

        Application.Exit()
    End Sub

    Private Sub button_copy_url_Click(sender As Object, e As EventArgs) Handles button_copy_url.Click
        CopyURL()
    End Sub

    Private Sub CopyURL()
        Clipboard.SetText(link_label_url.Text)
    End Sub

    Private Sub link_label_url_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles link_label_url.LinkClicked
        OpenInBrowser()
    End Sub

    ''' <summary>
    ''' Shell execution lets Windows open the URL in the default browser.
    ''' </summary>
    Private Sub OpenInBrowser()
        Dim url As String = $"http://localhost:{m_server_config.Port}"
        Dim psi As New ProcessStartInfo
        psi.FileName = url
        psi.UseShellExecute = True
        Process.Start(psi)
    End Sub

    ''' <summary>
    ''' Any failure in reading the selection is swallowed, which leaves the configured level
    ''' unchanged.
    ''' </summary>
    Private Sub combobox_log_level_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combobox_log_level.SelectedIndexChanged
        Try

            m_server_config.LogLevel = CType(combobox_log_level.SelectedItem, KeyValuePair(Of LogLevel, String)).Key

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The dialog starts at the current logs folder only when that folder exists. Cancelling
    ''' changes nothing.
    ''' </summary>
    Private Sub button_logs_folder_Click(sender As Object, e As EventArgs) Handles button_logs_folder.Click
        Dim folderDialog As New FolderBrowserDialog

        If Not String.IsNullOrEmpty(m_server_config.LogsFolder) AndAlso Directory.Exists(m_server_config.LogsFolder) Then
            folderDialog.SelectedPath = m_server_config.LogsFolder
        End If

        If folderDialog.ShowDialog = DialogResult.OK Then
            m_server_config.LogsFolder = folderDialog.SelectedPath
            InitLogsFolderLabelValue()
        End If

    End Sub

    Private Sub button_reports_folder_Click(sender As Object, e As EventArgs) Handles button_reports_folder.Click
        Dim folderDialog As New FolderBrowserDialog

        If Not String.IsNullOrEmpty(m_server_config.ReportsFolder) AndAlso Directory.Exists(m_server_config.ReportsFolder) Then
            folderDialog.SelectedPath = m_server_config.ReportsFolder
        End If

        If folderDialog.ShowDialog = DialogResult.OK Then
            m_server_config.ReportsFolder = folderDialog.SelectedPath
            ' Redisplays the folder and refreshes the defined flag that controls the red border.
            InitReportsFolderLabelValue()
        End If
    End Sub

    ''' <summary>
    ''' Saving before hiding means closing with OK always persists the current edits.
    ''' </summary>
    Private Sub button_ok_Click(sender As Object, e As EventArgs) Handles button_ok.Click
        Save()
        Hide()
    End Sub

    ''' <summary>
    ''' Acts on the live service state rather than on the displayed toggle image.
    ''' </summary>
    Private Sub button_toggle_server_Click(sender As Object, e As EventArgs) Handles button_toggle_server.Click

        If IsServiceRunning() Then
            StopServer()
        Else
            StartServer()
        End If

    End Sub

    ''' <summary>
    ''' Any exception along the way, including a TimeoutException from WaitForStatus after 30
    ''' seconds, is reported in a message box. Some refusals end the method silently: declining to
    ''' open the port, or a firewall check that still fails.
    ''' </summary>
    Private Sub StartServer()

        Try
            Save()

            ' The server is not started unless the configuration reports that the reports folder
            ' is defined. The message shows the folder value that failed the check.
            If Not m_server_config.IsReportsFolderDefined Then
                MsgBox($"{My.Resources.strReportsFolderNotDefined} '{m_server_config.ReportsFolder}'", vbExclamation, My.Resources.strError)
                Exit Sub
            End If

            Save()

            ' CreateService also replaces m_SRVController, so the Start call below targets the
            ' newly created service.
            If Not ServiceExists() Then
                CreateService()
            End If

            ' The check is repeated after OpenPort because the user may answer No or Cancel, or
            ' netsh may fail. In that case no rule exists and the start is abandoned.
            If Not CheckPortIsOpen() Then
                OpenPort()
                If Not CheckPortIsOpen() Then
                    Exit Sub
                End If
            End If

            m_SRVController.Start()
            m_SRVController.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(30))

            CheckToggleServer()

        Catch ex As Exception
            MsgBox($"{My.Resources.strErrorOccured} {ex.Message}", vbExclamation, My.Resources.strError)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the Windows Firewall rules through the HNetCfg.FwPolicy2 COM object. The result is
    ''' True when any TCP (6) or UDP (17) rule lists the port exactly in its comma-separated
    ''' LocalPorts. For port 8080, "80,8080" matches but "8000-8100" does not, because a range is
    ''' not split.
    ''' </summary>
    Private Function CheckPortIsOpen() As Boolean
        Try

            Dim firewall As INetFwPolicy2 = CType(CreateObject("HNetCfg.FwPolicy2"), INetFwPolicy2)

            Dim rules As INetFwRules = firewall.Rules

            For Each rule As INetFwRule In rules

                If rule.Protocol = 6 OrElse rule.Protocol = 17 Then

                    If Not String.IsNullOrEmpty(rule.LocalPorts) Then

                        If rule.LocalPorts.Split(",").Contains(m_server_config.Port.ToString) Then
                            Return True
                        End If

                    End If

                End If

            Next

        Catch ex As Exception

            ' A failure of the COM query is only written to the console and yields False, so
            ' StartServer goes on to offer OpenPort.
            Console.WriteLine($"{My.Resources.strErrorOccured} {ex.Message}")

        End Try

        Return False

    End Function

    ''' <summary>
    ''' Only a Yes answer adds the rule. The "runas" verb asks for elevation, and WaitForExit makes
    ''' the following CheckPortIsOpen see the result. A refused elevation throws from Process.Start,
    ''' and StartServer's handler reports it.
    ''' </summary>
    Private Sub OpenPort()

        If MsgBox(String.Format(My.Resources.strPort_0_Closed_OpenIt, m_server_config.Port), MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNoCancel, Me.Text) = MsgBoxResult.Yes Then
            Dim psi As New ProcessStartInfo With {
               .FileName = "netsh.exe",
               .Arguments = $"advfirewall firewall add rule name=""{SERVICE_NAME}"" dir=in action=allow protocol=TCP localport={m_server_config.Port}",
               .Verb = "runas",
               .CreateNoWindow = True
            }

            Dim proc = Process.Start(psi)
            proc.WaitForExit()
        End If


    End Sub

    ''' <summary>
    ''' sc.exe needs the space after "binpath=" and "start=". The service starts automatically at
    ''' boot. The failure command restarts it after 5000 ms on each of the first three failures, and
    ''' reset= 0 sets the failure-count reset period to zero.
    ''' </summary>
    Private Sub CreateService()
        Try
            ' Exécuter sc.exe avec des privilèges administratifs
            Dim psi As New ProcessStartInfo With {
                .FileName = "sc.exe",
                .Arguments = $"create ""{SERVICE_NAME}"" binpath= ""{ServiceExePath}"" start= auto",
                .Verb = "runas" ' Lancer avec des privilèges administratifs
                }

            Dim proc = Process.Start(psi)
            proc.WaitForExit()

            ' A new controller is bound to the service just created.
            m_SRVController = New ServiceController(SERVICE_NAME)

            ' Exécuter sc.exe avec des privilèges administratifs
            psi = New ProcessStartInfo With {
                .FileName = "sc.exe",
                .Arguments = $"failure ""{SERVICE_NAME}"" reset= 0 actions= restart/5000/restart/5000/restart/5000",
                .Verb = "runas" ' Lancer avec des privilèges administratifs
                }

            proc = Process.Start(psi)
            proc.WaitForExit()

        Catch ex As Exception
            ' Errors here are only written to the console. If creation failed, the later Start
            ' call throws and StartServer reports that.
            Console.WriteLine($"{My.Resources.strErrorOccured} {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Returns quietly if the service is missing or not running, and waits up to 30 seconds for it
    ''' to stop. The display is refreshed even after an error, but not on the early returns.
    ''' </summary>
    Private Sub StopServer()

        Try
            If Not ServiceExists() Then
                Return
            End If

            If Not m_SRVController.Status = ServiceControllerStatus.Running Then
                Return
            End If

            m_SRVController.Stop()
            m_SRVController.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(30))

        Catch ex As Exception
            Console.WriteLine($"{My.Resources.strErrorOccured} {ex.Message}")
        End Try
        CheckToggleServer()
    End Sub

    ''' <summary>
    ''' Disposing and recreating the controller means Status is read from a new instance, not one
    ''' created earlier.
    ''' </summary>
    Private Function IsServiceRunning() As Boolean
        If Not ServiceExists() Then
            Return False
        End If

        m_SRVController.Dispose()
        m_SRVController = New ServiceController(SERVICE_NAME)
        Return m_SRVController.Status = ServiceControllerStatus.Running

    End Function

    ''' <summary>
    ''' Matches on the service name, not the display name, and disposes every enumerated controller
    ''' before returning.
    ''' </summary>
    Private Function ServiceExists() As Boolean
        Dim services As ServiceController() = ServiceController.GetServices()
        Dim exists = services.Any(Function(s) s.ServiceName = SERVICE_NAME)
        Array.ForEach(services, Sub(s) s.Dispose())
        Return exists
    End Function

    Private Sub button_restart_Click(sender As Object, e As EventArgs) Handles button_restart.Click
        RestartServer()
    End Sub

    ''' <summary>
    ''' StartServer saves first, so a restart also applies any unsaved edits in the form.
    ''' </summary>
    Private Sub RestartServer()
        StopServer()
        Me.StartServer()
    End Sub

    ''' <summary>
    ''' The NumericUpDown value is a Decimal and is converted to Int32 for the configuration. The
    ''' Nothing check covers events raised before the constructor creates m_server_config.
    ''' </summary>
    Private Sub value_port_ValueChanged(sender As Object, e As EventArgs) Handles value_port.ValueChanged
        If m_server_config IsNot Nothing Then
            m_server_config.Port = Convert.ToInt32(value_port.Value)
        End If
    End Sub

    ''' <summary>
    ''' Opens the folder in the Windows shell, but only if it exists on disk.
    ''' </summary>
    Private Sub value_reports_folder_Click(sender As Object, e As EventArgs) Handles value_reports_folder.Click
        If Directory.Exists(m_server_config.ReportsFolder) Then
            Dim psi As New ProcessStartInfo With {
           .FileName = m_server_config.ReportsFolder,
           .UseShellExecute = True
        }
            Process.Start(psi)
        End If
    End Sub

    Private Sub value_logs_folder_Click(sender As Object, e As EventArgs) Handles value_logs_folder.Click
        If Directory.Exists(m_server_config.LogsFolder) Then
            Dim psi As New ProcessStartInfo With {
           .FileName = m_server_config.LogsFolder,
           .UseShellExecute = True
        }
            Process.Start(psi)
        End If
    End Sub

    Private Sub cms_notif_icon_Opening(sender As Object, e As CancelEventArgs) Handles cms_notif_icon.Opening
        Init_Notif_Icon_CMS()
    End Sub

    ''' <summary>
    ''' Only a left click shows the window. TopMost is set to True and then put back to its original
    ''' value before Show.
    ''' </summary>
    Private Sub notif_icon_MouseClick(sender As Object, e As MouseEventArgs) Handles notif_icon.MouseClick
        If e.Button = MouseButtons.Left Then
            Dim originalState = Me.TopMost
            Me.TopMost = True
            Me.TopMost = originalState
            Me.Show()
        End If
    End Sub

    Private Sub help_menu_item_Click(sender As Object, e As EventArgs) Handles tsmi_help.Click

        Dim psi As New ProcessStartInfo
        psi.FileName = HELP_URL
        psi.UseShellExecute = True
        Process.Start(psi)

    End Sub

    Private m_server_config As ServerConfiguration


    Private Sub value_port_KeyUp(sender As Object, e As KeyEventArgs) Handles value_port.KeyUp

        If m_server_config IsNot Nothing Then
            Select Case e.KeyCode


            End Select
        End If

    End Sub

    Private Sub tsb_save_Click(sender As Object, e As EventArgs) Handles tsb_save.Click
        Save()
    End Sub

    Private Sub timer_status_Tick(sender As Object, e As EventArgs) Handles timer_status.Tick
        CheckToggleServer()
    End Sub

    ''' <summary>
    ''' The status timer runs only while the window is visible, polling every 2000 ms.
    ''' </summary>
    Private Sub ServerCfg_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then
            timer_status.Interval = 2000
            timer_status.Start()
        Else
            timer_status.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Draws a solid red border inside the label's display rectangle while the reports folder is
    ''' not defined.
    ''' </summary>
    Private Sub value_reports_folder_Paint(sender As Object, e As PaintEventArgs) Handles value_reports_folder.Paint

        If Not m_reportsFolderDefined Then
            ControlPaint.DrawBorder(e.Graphics, value_reports_folder.DisplayRectangle, Color.Red, ButtonBorderStyle.Solid)
        End If

    End Sub

    Dim logs_visible As Boolean = False

    Private Sub btn_toggle_logs_panel_Click(sender As Object, e As EventArgs) Handles btn_toggle_logs_panel.Click
        logs_visible = Not logs_visible


        SetSizes()

    End Sub

    ''' <summary>
    ''' The collapsed and expanded layouts differ by the same 80 pixels: the group box goes from 20
    ''' to 100 and the form from 310 to 390, so the other controls keep their positions.
    ''' </summary>
    Private Sub SetSizes()

        If logs_visible Then
            btn_toggle_logs_panel.Text = "v"
            logs_gb.Height = 100
            Me.Height = 390
        Else
            btn_toggle_logs_panel.Text = ">"
            logs_gb.Height = 20
            Me.Height = 310
        End If

    End Sub

End Class
End Namespace
