<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Lays out the appsettings.json that the tool reads beside the running program, a fresh state folder
''' for the stand-ins, and opens ServerCfg as the program does.
''' </summary>
Friend Module Tool

    Public ReadOnly SettingsPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "appsettings.json")

    Public Function NewFolder() As String
        Dim dir = Path.Combine(Path.GetTempPath(), "swr-tool-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    Public Sub WriteSettings(port As Integer, reportsFolder As String, Optional logsFolder As String = "", Optional level As String = "Warning")
        File.WriteAllText(SettingsPath,
            "{""Logging"":{""LogLevel"":{""Default"":""" & level & """}}," &
            """Kestrel"":{""Endpoints"":{""Http"":{""Url"":""http://*:" & port & """}}}," &
            """LogsFolder"":""" & logsFolder & """,""ReportsFolder"":""" & reportsFolder & """}")
    End Sub

    Public Function OpenWindow() As ServerCfg
        Environment.SetEnvironmentVariable("SWR_STUBS_STATE", NewFolder())
        Return New ServerCfg()
    End Function

    ''' <summary>
    ''' Opens the tray menu and clicks one of its items, as a click on the menu raises ItemClicked.
    ''' </summary>
    Public Sub ClickTrayItem(window As ServerCfg, name As String)
        window.cms_notif_icon.Show()
        Dim onItemClicked = GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onItemClicked.Invoke(window.cms_notif_icon, {New ToolStripItemClickedEventArgs(window.cms_notif_icon.Items(name))})
    End Sub

    ''' <summary>
    ''' Answers the next folder dialog as a user would: walks its tree from My Computer down to the
    ''' folder, selects it and clicks OK.
    ''' </summary>
    Public Sub ChooseInNextFolderDialog(folder As String)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                ' Folders are listed as their nodes expand: until the whole path is there, try again.
                Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Browse For Folder")
                If dialog Is Nothing Then Return
                Dim tree = dialog.Controls.OfType(Of TreeView).Single()
                Dim node = tree.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "My Computer")
                node.Expand()
                node = node.Nodes.Cast(Of TreeNode).FirstOrDefault(Function(n) "/".Equals(n.Tag))
                For Each part In folder.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                    If node Is Nothing Then Return
                    node.Expand()
                    node = node.Nodes.Cast(Of TreeNode).FirstOrDefault(Function(n) n.Text = part)
                Next
                If node Is Nothing Then Return
                tree.SelectedNode = node
                If tree.SelectedNode IsNot node Then Return
                timer.Stop()
                dialog.Controls.OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
            End Sub
        timer.Start()
    End Sub

    Public Function Saved() As ServerConfiguration
        Return New ServerConfiguration()
    End Function

End Module
