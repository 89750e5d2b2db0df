Namespace My.Resources

    ''' <summary>
    ''' The strings and images of Resources.resx, read through one ResourceManager.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = Value
            End Set
        End Property

        Friend ReadOnly Property BROWSER_20_PNG() As Byte()
            Get
                Return CType(ResourceManager.GetObject("BROWSER_20_PNG", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property CANCEL_20_PNG() As Byte()
            Get
                Return CType(ResourceManager.GetObject("CANCEL_20_PNG", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property RESTART_20_PNG() As Byte()
            Get
                Return CType(ResourceManager.GetObject("RESTART_20_PNG", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property SETTINGS_20_PNG() As Byte()
            Get
                Return CType(ResourceManager.GetObject("SETTINGS_20_PNG", resourceCulture), Byte())
            End Get
        End Property

        Friend ReadOnly Property strConfigure() As String
            Get
                Return ResourceManager.GetString("strConfigure", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCopyURL() As String
            Get
                Return ResourceManager.GetString("strCopyURL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCritical() As String
            Get
                Return ResourceManager.GetString("strCritical", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDebug() As String
            Get
                Return ResourceManager.GetString("strDebug", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strError() As String
            Get
                Return ResourceManager.GetString("strError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strErrorOccured() As String
            Get
                Return ResourceManager.GetString("strErrorOccured", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strHelp() As String
            Get
                Return ResourceManager.GetString("strHelp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strInformation() As String
            Get
                Return ResourceManager.GetString("strInformation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLogLevel() As String
            Get
                Return ResourceManager.GetString("strLogLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLogs() As String
            Get
                Return ResourceManager.GetString("strLogs", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLogsFolder() As String
            Get
                Return ResourceManager.GetString("strLogsFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLogsFolderBtnToolTip() As String
            Get
                Return ResourceManager.GetString("strLogsFolderBtnToolTip", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLogsFolderToolTip() As String
            Get
                Return ResourceManager.GetString("strLogsFolderToolTip", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNone() As String
            Get
                Return ResourceManager.GetString("strNone", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOpenInBrowser() As String
            Get
                Return ResourceManager.GetString("strOpenInBrowser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPort_0_Closed_OpenIt() As String
            Get
                Return ResourceManager.GetString("strPort_0_Closed_OpenIt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPortToolTip() As String
            Get
                Return ResourceManager.GetString("strPortToolTip", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strReportsFolder() As String
            Get
                Return ResourceManager.GetString("strReportsFolder", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strReportsFolderBtnToolTip() As String
            Get
                Return ResourceManager.GetString("strReportsFolderBtnToolTip", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strReportsFolderNotDefined() As String
            Get
                Return ResourceManager.GetString("strReportsFolderNotDefined", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strReportsFolderToolTip() As String
            Get
                Return ResourceManager.GetString("strReportsFolderToolTip", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strRestartServer() As String
            Get
                Return ResourceManager.GetString("strRestartServer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSave() As String
            Get
                Return ResourceManager.GetString("strSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strServerPort() As String
            Get
                Return ResourceManager.GetString("strServerPort", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strServerRunning() As String
            Get
                Return ResourceManager.GetString("strServerRunning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strServerStopped() As String
            Get
                Return ResourceManager.GetString("strServerStopped", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strServerURL() As String
            Get
                Return ResourceManager.GetString("strServerURL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strStartServer() As String
            Get
                Return ResourceManager.GetString("strStartServer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strStopAndQuit() As String
            Get
                Return ResourceManager.GetString("strStopAndQuit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strStopServer() As String
            Get
                Return ResourceManager.GetString("strStopServer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTrace() As String
            Get
                Return ResourceManager.GetString("strTrace", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strVersion() As String
            Get
                Return ResourceManager.GetString("strVersion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strWarning() As String
            Get
                Return ResourceManager.GetString("strWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property swStyleBlueu_PNG_COPY_20_PNG() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("swStyleBlueu_PNG_COPY_20_PNG", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property swStyleBlueu_PNG_HELP_20_PNG() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("swStyleBlueu_PNG_HELP_20_PNG", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property swStyleBlueu_PNG_OPEN_FOLDER_20_PNG() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("swStyleBlueu_PNG_OPEN_FOLDER_20_PNG", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toggle_off() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("toggle_off", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toggle_on() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("toggle_on", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
