Imports System.Net
Imports Microsoft.Extensions.Logging

''' <summary>
''' The window shows and saves the server's settings, and hands URLs and folders to the desktop.
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub WindowShowsTheSettingsAndAStoppedServer()
        Dim reports = NewFolder()
        Dim logs = NewFolder()
        ' The window reads these settings when it is built, so each one can be checked without
        ' showing it.
        WriteSettings(4711, reports, logs, "Error")

        Using window = OpenWindow()
            ' The D suffix makes the expected value a Decimal, the type Value is compared as.
            Assert.Equal(4711D, window.value_port.Value)
            Assert.Equal(reports, window.value_reports_folder.Text)
            Assert.Equal(logs, window.value_logs_folder.Text)
            ' The URL shows this machine's host name in place of the wildcard in the saved Kestrel
            ' URL.
            Assert.Equal($"http://{Dns.GetHostName()}:4711", window.link_label_url.Text)
            ' The combo's items are pairs of a level and its display name; only the level is
            ' compared.
            Assert.Equal(LogLevel.Error, CType(window.combobox_log_level.SelectedItem, KeyValuePair(Of LogLevel, String)).Key)
            Assert.Equal("Server stopped", window.server_status.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Renders the label off screen and reads its top-left pixel. That pixel is exactly red only
    ''' when a red border is drawn at the edge.
    ''' </summary>
    Private Shared Function BorderIsRed(label As Label) As Boolean
        Using bmp As New Bitmap(label.Width, label.Height)
            label.DrawToBitmap(bmp, New Rectangle(0, 0, label.Width, label.Height))
            Return bmp.GetPixel(0, 0).ToArgb() = Color.Red.ToArgb()
        End Using
    End Function

    <Fact>
    Public Sub ReportsFolderHasARedBorderOnlyWhenItDoesNotExist()
        ' A folder that does not exist must get the red border.
        WriteSettings(4711, "/no/such/folder")
        Using window = OpenWindow()
            Assert.True(BorderIsRed(window.value_reports_folder))
        End Using

        ' NewFolder creates the folder, so this border must not be red.
        WriteSettings(4711, NewFolder())
        Using window = OpenWindow()
            Assert.False(BorderIsRed(window.value_reports_folder))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesThePortAndLogLevelAndOkAlsoHides()
        WriteSettings(4711, NewFolder())
        Using window = OpenWindow()
            window.Show()
            window.value_port.Value = 5123
            ' A new pair can select the listed item because the combo finds it by equality, and
            ' KeyValuePair compares both key and value.
            window.combobox_log_level.SelectedItem = New KeyValuePair(Of LogLevel, String)(LogLevel.Critical, LogLevel.Critical.DisplayName)
            window.tsb_save.PerformClick()

            ' Saved builds a new ServerConfiguration, so it reads what the save wrote to disk, not
            ' the window's state.
            Assert.Equal(5123, Saved().Port)
            Assert.Equal(LogLevel.Critical, Saved().LogLevel)
            Assert.Equal($"http://{Dns.GetHostName()}:5123", window.link_label_url.Text)

            window.value_port.Value = 5124
            ' OK saves the later value too, then hides the window.
            window.button_ok.PerformClick()

            Assert.Equal(5124, Saved().Port)
            Assert.False(window.Visible)
        End Using

        ' A fresh window must read the port saved by OK.
        Using again = OpenWindow()
            Assert.Equal(5124D, again.value_port.Value)
        End Using
    End Sub

    <Fact>
    Public Sub FoldersChosenInTheDialogAreSaved()
        Dim parent = NewFolder()
        Directory.CreateDirectory(Path.Combine(parent, "reports"))
        Directory.CreateDirectory(Path.Combine(parent, "logs"))
        ' Both folders start at the parent, so the asserts below only pass if the dialog choices
        ' replace them.
        WriteSettings(4711, parent, parent)
        Using window = OpenWindow()
            window.Show()
            ' The helper is armed before the click because the dialog is modal. PerformClick
            ' returns only after the helper's timer, ticking in the loop the dialog runs, has
            ' picked the folder and clicked OK.
            ChooseInNextFolderDialog(Path.Combine(parent, "reports"))
            window.button_reports_folder.PerformClick()
            ChooseInNextFolderDialog(Path.Combine(parent, "logs"))
            window.button_logs_folder.PerformClick()

            Assert.Equal(Path.Combine(parent, "reports"), window.value_reports_folder.Text)
            Assert.Equal(Path.Combine(parent, "logs"), window.value_logs_folder.Text)
            ' Saved inside Using; the file is checked after the window is disposed.
            window.tsb_save.PerformClick()
        End Using

        Assert.Equal(Path.Combine(parent, "reports"), Saved().ReportsFolder)
        Assert.Equal(Path.Combine(parent, "logs"), Saved().LogsFolder)
    End Sub

    <Fact>
    Public Sub LogsPanelOpensAndCloses()
        WriteSettings(4711, NewFolder())
        Using window = OpenWindow()
            window.Show()
            window.btn_toggle_logs_panel.PerformClick()
            ' Opening the panel grows the window from 310 to 390 and turns the arrow down.
            Assert.Equal(390, window.Height)
            Assert.Equal("v", window.btn_toggle_logs_panel.Text)

            window.btn_toggle_logs_panel.PerformClick()
            Assert.Equal(310, window.Height)
            Assert.Equal(">", window.btn_toggle_logs_panel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyUrlPutsTheUrlOnTheClipboard()
        WriteSettings(4712, NewFolder())
        Using window = OpenWindow()
            window.Show()
            window.button_copy_url.PerformClick()
            ' The copied text must equal the URL shown in the label.
            Assert.Equal(window.link_label_url.Text, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub UrlLinkAndReportsFolderAreHandedToXdgOpen()
        Dim bin = NewFolder()
        Dim record = Path.Combine(bin, "opened")
        File.WriteAllText(Path.Combine(bin, "xdg-open"), $"#!/bin/sh{vbLf}echo ""$1"" >> '{record}'{vbLf}")
        Diagnostics.Process.Start("chmod", $"+x ""{Path.Combine(bin, "xdg-open")}""").WaitForExit()
        Dim searchPath = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & searchPath)
        Try
            Dim reports = NewFolder()
            WriteSettings(4715, reports)
            Using window = OpenWindow()
                window.Show()
                ' Calls the protected OnLinkClicked by reflection, raising LinkClicked just as a
                ' click on the first link would.
                Dim onLinkClicked = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                onLinkClicked.Invoke(window.link_label_url, {New LinkLabelLinkClickedEventArgs(window.link_label_url.Links(0))})
                ' The same for the reports folder label, through Control's protected OnClick.
                Dim onClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                onClick.Invoke(window.value_reports_folder, {EventArgs.Empty})

                ' Each hand-off runs as another process, so the test waits up to 10 s for both
                ' lines.
                Dim deadline = Date.Now.AddSeconds(10)
                While Not (File.Exists(record) AndAlso File.ReadAllLines(record).Length = 2) AndAlso Date.Now < deadline
                    Threading.Thread.Sleep(100)
                End While
                ' The two launches may finish in either order. Sorting on StartsWith("/") puts the
                ' URL (False) before the folder (True). The opened URL names localhost, unlike the
                ' host name the label shows.
                Assert.Equal({"http://localhost:4715", reports}, File.ReadAllLines(record).OrderBy(Function(l) l.StartsWith("/")))
                ' Opening things on the desktop must not hide the window.
                Assert.True(window.Visible)
            End Using
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
        End Try
    End Sub

    <Fact>
    Public Sub TrayMenuHoldsFiveItemsAndConfigureShowsTheWindow()
        WriteSettings(4714, NewFolder())
        Using window = OpenWindow()
            window.cms_notif_icon.Show()
            Dim items = window.cms_notif_icon.Items
            Assert.Equal({"COPY_URL", "OPEN_CFG", "OPEN_IN_BROWSER", "RESTART", "QUIT"}, items.Cast(Of ToolStripItem).Select(Function(i) i.Name))
            ' The first item's text carries the full URL with host name and port.
            Assert.Equal($"Copy URL 'http://{Dns.GetHostName()}:4714'", items(0).Text)

            ' OpenWindow builds the window without showing it, so only the tray item can make it
            ' visible.
            Assert.False(window.Visible)
            ClickTrayItem(window, "OPEN_CFG")
            Assert.True(window.Visible)
        End Using
    End Sub

End Class
