Namespace GARLERIX.SWOOD.SystemReport.swr_service_manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServerCfg
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l’aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l’aide de l’éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ServerCfg))
        Me.label_port = New System.Windows.Forms.Label()
        Me.link_label_url = New System.Windows.Forms.LinkLabel()
        Me.value_port = New System.Windows.Forms.NumericUpDown()
        Me.button_reports_folder = New System.Windows.Forms.Button()
        Me.label_reports_folder = New System.Windows.Forms.Label()
        Me.label_logs_folder = New System.Windows.Forms.Label()
        Me.button_logs_folder = New System.Windows.Forms.Button()
        Me.label_url = New System.Windows.Forms.Label()
        Me.button_copy_url = New System.Windows.Forms.Button()
        Me.value_reports_folder = New System.Windows.Forms.Label()
        Me.value_logs_folder = New System.Windows.Forms.Label()
        Me.label_log_level = New System.Windows.Forms.Label()
        Me.combobox_log_level = New System.Windows.Forms.ComboBox()
        Me.button_ok = New System.Windows.Forms.Button()
        Me.button_toggle_server = New System.Windows.Forms.Button()
        Me.button_restart = New System.Windows.Forms.Button()
        Me.server_status = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsb_help = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmi_version = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_help = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb_save = New System.Windows.Forms.ToolStripButton()
        Me.notif_icon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cms_notif_icon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolTipMgr = New System.Windows.Forms.ToolTip(Me.components)
        Me.timer_status = New System.Windows.Forms.Timer(Me.components)
        Me.logs_gb = New System.Windows.Forms.GroupBox()
        Me.btn_toggle_logs_panel = New System.Windows.Forms.Button()
        CType(Me.value_port, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.logs_gb.SuspendLayout()
        Me.SuspendLayout()
        '
        'label_port
        '
        Me.label_port.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_port.Location = New System.Drawing.Point(10, 43)
        Me.label_port.Margin = New System.Windows.Forms.Padding(3)
        Me.label_port.Name = "label_port"
        Me.label_port.Size = New System.Drawing.Size(143, 31)
        Me.label_port.TabIndex = 0
        Me.label_port.Text = "Server PORT *"
        Me.label_port.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'link_label_url
        '
        Me.link_label_url.Location = New System.Drawing.Point(159, 118)
        Me.link_label_url.Margin = New System.Windows.Forms.Padding(3)
        Me.link_label_url.Name = "link_label_url"
        Me.link_label_url.Size = New System.Drawing.Size(335, 32)
        Me.link_label_url.TabIndex = 1
        Me.link_label_url.TabStop = True
        Me.link_label_url.Text = "http://DOMAIN:36000"
        Me.link_label_url.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'value_port
        '
        Me.value_port.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.value_port.Location = New System.Drawing.Point(159, 47)
        Me.value_port.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.value_port.Minimum = New Decimal(New Integer() {1025, 0, 0, 0})
        Me.value_port.Name = "value_port"
        Me.value_port.Size = New System.Drawing.Size(335, 23)
        Me.value_port.TabIndex = 1
        Me.value_port.Value = New Decimal(New Integer() {36000, 0, 0, 0})
        '
        'button_reports_folder
        '
        Me.button_reports_folder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_reports_folder.FlatAppearance.BorderSize = 0
        Me.button_reports_folder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button_reports_folder.Image = My.Resources.swStyleBlueu_PNG_OPEN_FOLDER_20_PNG
        Me.button_reports_folder.Location = New System.Drawing.Point(500, 80)
        Me.button_reports_folder.Name = "button_reports_folder"
        Me.button_reports_folder.Size = New System.Drawing.Size(32, 32)
        Me.button_reports_folder.TabIndex = 2
        Me.button_reports_folder.UseVisualStyleBackColor = True
        '
        'label_reports_folder
        '
        Me.label_reports_folder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_reports_folder.Location = New System.Drawing.Point(10, 80)
        Me.label_reports_folder.Margin = New System.Windows.Forms.Padding(3)
        Me.label_reports_folder.Name = "label_reports_folder"
        Me.label_reports_folder.Size = New System.Drawing.Size(143, 31)
        Me.label_reports_folder.TabIndex = 3
        Me.label_reports_folder.Text = "Reports Folder *"
        Me.label_reports_folder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'label_logs_folder
        '
        Me.label_logs_folder.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_logs_folder.Location = New System.Drawing.Point(6, 22)
        Me.label_logs_folder.Margin = New System.Windows.Forms.Padding(3)
        Me.label_logs_folder.Name = "label_logs_folder"
        Me.label_logs_folder.Size = New System.Drawing.Size(137, 31)
        Me.label_logs_folder.TabIndex = 4
        Me.label_logs_folder.Text = "Logs Folder"
        Me.label_logs_folder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'button_logs_folder
        '
        Me.button_logs_folder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_logs_folder.FlatAppearance.BorderSize = 0
        Me.button_logs_folder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button_logs_folder.Image = My.Resources.swStyleBlueu_PNG_OPEN_FOLDER_20_PNG
        Me.button_logs_folder.Location = New System.Drawing.Point(484, 22)
        Me.button_logs_folder.Name = "button_logs_folder"
        Me.button_logs_folder.Size = New System.Drawing.Size(32, 32)
        Me.button_logs_folder.TabIndex = 5
        Me.button_logs_folder.UseVisualStyleBackColor = True
        '
        'label_url
        '
        Me.label_url.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_url.Location = New System.Drawing.Point(10, 117)
        Me.label_url.Margin = New System.Windows.Forms.Padding(3)
        Me.label_url.Name = "label_url"
        Me.label_url.Size = New System.Drawing.Size(143, 31)
        Me.label_url.TabIndex = 6
        Me.label_url.Text = "Server URL"
        Me.label_url.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'button_copy_url
        '
        Me.button_copy_url.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_copy_url.FlatAppearance.BorderSize = 0
        Me.button_copy_url.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button_copy_url.Image = My.Resources.swStyleBlueu_PNG_COPY_20_PNG
        Me.button_copy_url.Location = New System.Drawing.Point(500, 118)
        Me.button_copy_url.Name = "button_copy_url"
        Me.button_copy_url.Size = New System.Drawing.Size(32, 32)
        Me.button_copy_url.TabIndex = 7
        Me.button_copy_url.UseVisualStyleBackColor = True
        '
        'value_reports_folder
        '
        Me.value_reports_folder.BackColor = System.Drawing.Color.White
        Me.value_reports_folder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.value_reports_folder.Location = New System.Drawing.Point(159, 85)
        Me.value_reports_folder.Margin = New System.Windows.Forms.Padding(3)
        Me.value_reports_folder.Name = "value_reports_folder"
        Me.value_reports_folder.Size = New System.Drawing.Size(335, 23)
        Me.value_reports_folder.TabIndex = 8
        Me.value_reports_folder.Text = "C:\reports"
        Me.value_reports_folder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'value_logs_folder
        '
        Me.value_logs_folder.BackColor = System.Drawing.Color.White
        Me.value_logs_folder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.value_logs_folder.Location = New System.Drawing.Point(149, 26)
        Me.value_logs_folder.Margin = New System.Windows.Forms.Padding(3)
        Me.value_logs_folder.Name = "value_logs_folder"
        Me.value_logs_folder.Size = New System.Drawing.Size(323, 23)
        Me.value_logs_folder.TabIndex = 9
        Me.value_logs_folder.Text = "C:\logs"
        Me.value_logs_folder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'label_log_level
        '
        Me.label_log_level.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_log_level.Location = New System.Drawing.Point(6, 55)
        Me.label_log_level.Margin = New System.Windows.Forms.Padding(3)
        Me.label_log_level.Name = "label_log_level"
        Me.label_log_level.Size = New System.Drawing.Size(137, 31)
        Me.label_log_level.TabIndex = 10
        Me.label_log_level.Text = "Log Level"
        Me.label_log_level.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'combobox_log_level
        '
        Me.combobox_log_level.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.combobox_log_level.FormattingEnabled = True
        Me.combobox_log_level.Location = New System.Drawing.Point(149, 60)
        Me.combobox_log_level.Name = "combobox_log_level"
        Me.combobox_log_level.Size = New System.Drawing.Size(323, 23)
        Me.combobox_log_level.TabIndex = 11
        '
        'button_ok
        '
        Me.button_ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.button_ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.button_ok.FlatAppearance.BorderSize = 0
        Me.button_ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button_ok.Image = CType(resources.GetObject("button_ok.Image"), System.Drawing.Image)
        Me.button_ok.Location = New System.Drawing.Point(514, 321)
        Me.button_ok.Margin = New System.Windows.Forms.Padding(2)
        Me.button_ok.Name = "button_ok"
        Me.button_ok.Size = New System.Drawing.Size(23, 23)
        Me.button_ok.TabIndex = 13
        Me.button_ok.UseVisualStyleBackColor = True
        '
        'button_toggle_server
        '
        Me.button_toggle_server.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_toggle_server.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.button_toggle_server.FlatAppearance.BorderSize = 0
        Me.button_toggle_server.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button_toggle_server.Image = My.Resources.toggle_off
        Me.button_toggle_server.Location = New System.Drawing.Point(172, 172)
        Me.button_toggle_server.Name = "button_toggle_server"
        Me.button_toggle_server.Size = New System.Drawing.Size(70, 32)
        Me.button_toggle_server.TabIndex = 15
        Me.button_toggle_server.UseVisualStyleBackColor = True
        '
        'button_restart
        '
        Me.button_restart.BackColor = System.Drawing.SystemColors.Control
        Me.button_restart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button_restart.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.button_restart.FlatAppearance.BorderSize = 0
        Me.button_restart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.button_restart.Image = CType(resources.GetObject("button_restart.Image"), System.Drawing.Image)
        Me.button_restart.Location = New System.Drawing.Point(371, 172)
        Me.button_restart.Name = "button_restart"
        Me.button_restart.Size = New System.Drawing.Size(32, 32)
        Me.button_restart.TabIndex = 16
        Me.button_restart.UseVisualStyleBackColor = False
        '
        'server_status
        '
        Me.server_status.BackColor = System.Drawing.Color.Transparent
        Me.server_status.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.server_status.ForeColor = System.Drawing.Color.Black
        Me.server_status.Location = New System.Drawing.Point(248, 172)
        Me.server_status.Name = "server_status"
        Me.server_status.Size = New System.Drawing.Size(117, 32)
        Me.server_status.TabIndex = 18
        Me.server_status.Text = "Server stopped"
        Me.server_status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_help, Me.tsb_save})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(544, 27)
        Me.ToolStrip1.TabIndex = 20
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsb_help
        '
        Me.tsb_help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsb_help.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_version, Me.tsmi_help})
        Me.tsb_help.Image = My.Resources.swStyleBlueu_PNG_HELP_20_PNG
        Me.tsb_help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_help.Name = "tsb_help"
        Me.tsb_help.Size = New System.Drawing.Size(33, 24)
        Me.tsb_help.Text = "Help"
        Me.tsb_help.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'tsmi_version
        '
        Me.tsmi_version.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsmi_version.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmi_version.Name = "tsmi_version"
        Me.tsmi_version.Size = New System.Drawing.Size(184, 26)
        Me.tsmi_version.Text = "Version: 2025 SP0.0"
        '
        'tsmi_help
        '
        Me.tsmi_help.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsmi_help.Image = My.Resources.swStyleBlueu_PNG_HELP_20_PNG
        Me.tsmi_help.Name = "tsmi_help"
        Me.tsmi_help.Size = New System.Drawing.Size(184, 26)
        Me.tsmi_help.Text = "Help"
        '
        'tsb_save
        '
        Me.tsb_save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_save.Image = CType(resources.GetObject("tsb_save.Image"), System.Drawing.Image)
        Me.tsb_save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb_save.Name = "tsb_save"
        Me.tsb_save.Size = New System.Drawing.Size(24, 24)
        Me.tsb_save.Text = "Save"
        '
        'notif_icon
        '
        Me.notif_icon.ContextMenuStrip = Me.cms_notif_icon
        Me.notif_icon.Icon = CType(resources.GetObject("notif_icon.Icon"), System.Drawing.Icon)
        Me.notif_icon.Text = "SWOOD Server Configuration"
        Me.notif_icon.Visible = True
        '
        'cms_notif_icon
        '
        Me.cms_notif_icon.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cms_notif_icon.Name = "cms_notif_icon"
        Me.cms_notif_icon.Size = New System.Drawing.Size(61, 4)
        '
        'timer_status
        '
        Me.timer_status.Interval = 5000
        '
        'logs_gb
        '
        Me.logs_gb.Controls.Add(Me.label_log_level)
        Me.logs_gb.Controls.Add(Me.combobox_log_level)
        Me.logs_gb.Controls.Add(Me.label_logs_folder)
        Me.logs_gb.Controls.Add(Me.value_logs_folder)
        Me.logs_gb.Controls.Add(Me.button_logs_folder)
        Me.logs_gb.Location = New System.Drawing.Point(10, 210)
        Me.logs_gb.Name = "logs_gb"
        Me.logs_gb.Size = New System.Drawing.Size(522, 103)
        Me.logs_gb.TabIndex = 24
        Me.logs_gb.TabStop = False
        Me.logs_gb.Text = "         Logs"
        '
        'btn_toggle_logs_panel
        '
        Me.btn_toggle_logs_panel.Location = New System.Drawing.Point(17, 206)
        Me.btn_toggle_logs_panel.Name = "btn_toggle_logs_panel"
        Me.btn_toggle_logs_panel.Size = New System.Drawing.Size(23, 23)
        Me.btn_toggle_logs_panel.TabIndex = 22
        Me.btn_toggle_logs_panel.Text = ">"
        Me.btn_toggle_logs_panel.UseVisualStyleBackColor = True
        '
        'ServerCfg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 351)
        Me.Controls.Add(Me.btn_toggle_logs_panel)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.server_status)
        Me.Controls.Add(Me.button_restart)
        Me.Controls.Add(Me.button_toggle_server)
        Me.Controls.Add(Me.button_ok)
        Me.Controls.Add(Me.value_reports_folder)
        Me.Controls.Add(Me.button_copy_url)
        Me.Controls.Add(Me.label_url)
        Me.Controls.Add(Me.label_reports_folder)
        Me.Controls.Add(Me.label_port)
        Me.Controls.Add(Me.value_port)
        Me.Controls.Add(Me.button_reports_folder)
        Me.Controls.Add(Me.link_label_url)
        Me.Controls.Add(Me.logs_gb)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(560, 390)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(560, 310)
        Me.Name = "ServerCfg"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "SWOOD Server Configuration"
        CType(Me.value_port, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.logs_gb.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents layout_vertical As FlowLayoutPanel
    Friend WithEvents layout_port As FlowLayoutPanel
    Friend WithEvents value_port As NumericUpDown
    Friend WithEvents label_port As Label
    Friend WithEvents layout_url As FlowLayoutPanel
    Friend WithEvents button_reports_folder As Button
    Friend WithEvents link_label_url As LinkLabel
    Friend WithEvents label_reports_folder As Label
    Friend WithEvents label_logs_folder As Label
    Friend WithEvents button_logs_folder As Button
    Friend WithEvents label_url As Label
    Friend WithEvents button_copy_url As Button
    Friend WithEvents value_reports_folder As Label
    Friend WithEvents value_logs_folder As Label
    Friend WithEvents layout_reports_folder As FlowLayoutPanel
    Friend WithEvents layout_logs_folder As FlowLayoutPanel
    Friend WithEvents label_log_level As Label
    Friend WithEvents combobox_log_level As ComboBox
    Friend WithEvents button_ok As Button
    Friend WithEvents button_toggle_server As Button
    Friend WithEvents button_restart As Button
    Friend WithEvents server_status As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsb_help As ToolStripDropDownButton
    Friend WithEvents tsmi_version As ToolStripMenuItem
    Friend WithEvents notif_icon As NotifyIcon
    Friend WithEvents cms_notif_icon As ContextMenuStrip
    Friend WithEvents tsmi_help As ToolStripMenuItem
    Friend WithEvents ToolTipMgr As ToolTip
    Friend WithEvents tsb_save As ToolStripButton
    Friend WithEvents timer_status As Timer
    Friend WithEvents logs_gb As GroupBox
    Friend WithEvents btn_toggle_logs_panel As Button
End Class
End Namespace
