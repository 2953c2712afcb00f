' The program's user settings (My.Settings): every setting the code reads or writes, with
' defaults that let the program start. Saved per user by the standard settings provider.
Namespace My

    <Global.System.Configuration.SettingsProvider(GetType(Global.System.Configuration.LocalFileSettingsProvider))>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared ReadOnly addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property ShouldUpgrade() As Boolean
            Get
                Return CType(Me("ShouldUpgrade"), Boolean)
            End Get
            Set
                Me("ShouldUpgrade") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
        Public Property Language() As String
            Get
                Return CType(Me("Language"), String)
            End Get
            Set
                Me("Language") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property ShowSplash() As Boolean
            Get
                Return CType(Me("ShowSplash"), Boolean)
            End Get
            Set
                Me("ShowSplash") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property ConfirmExit() As Boolean
            Get
                Return CType(Me("ConfirmExit"), Boolean)
            End Get
            Set
                Me("ConfirmExit") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property ScanSub() As Boolean
            Get
                Return CType(Me("ScanSub"), Boolean)
            End Get
            Set
                Me("ScanSub") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property IgnoreZero() As Boolean
            Get
                Return CType(Me("IgnoreZero"), Boolean)
            End Get
            Set
                Me("IgnoreZero") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property ProtectWin() As Boolean
            Get
                Return CType(Me("ProtectWin"), Boolean)
            End Get
            Set
                Me("ProtectWin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property ProtectDLL() As Boolean
            Get
                Return CType(Me("ProtectDLL"), Boolean)
            End Get
            Set
                Me("ProtectDLL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property ProtectPF() As Boolean
            Get
                Return CType(Me("ProtectPF"), Boolean)
            End Get
            Set
                Me("ProtectPF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property IgnoreHardLinks() As Boolean
            Get
                Return CType(Me("IgnoreHardLinks"), Boolean)
            End Get
            Set
                Me("IgnoreHardLinks") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property CountHardLinks() As Boolean
            Get
                Return CType(Me("CountHardLinks"), Boolean)
            End Get
            Set
                Me("CountHardLinks") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property IgnoreSys() As Boolean
            Get
                Return CType(Me("IgnoreSys"), Boolean)
            End Get
            Set
                Me("IgnoreSys") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property IgnoreReparse() As Boolean
            Get
                Return CType(Me("IgnoreReparse"), Boolean)
            End Get
            Set
                Me("IgnoreReparse") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property HashType() As Integer
            Get
                Return CType(Me("HashType"), Integer)
            End Get
            Set
                Me("HashType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property RemoveEmptyFolders() As Boolean
            Get
                Return CType(Me("RemoveEmptyFolders"), Boolean)
            End Get
            Set
                Me("RemoveEmptyFolders") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property DelRecycle() As Boolean
            Get
                Return CType(Me("DelRecycle"), Boolean)
            End Get
            Set
                Me("DelRecycle") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property RemoveOrphans() As Boolean
            Get
                Return CType(Me("RemoveOrphans"), Boolean)
            End Get
            Set
                Me("RemoveOrphans") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property ReadImageTags() As Boolean
            Get
                Return CType(Me("ReadImageTags"), Boolean)
            End Get
            Set
                Me("ReadImageTags") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property RetainFS() As Boolean
            Get
                Return CType(Me("RetainFS"), Boolean)
            End Get
            Set
                Me("RetainFS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
        Public Property MoveFolder() As String
            Get
                Return CType(Me("MoveFolder"), String)
            End Get
            Set
                Me("MoveFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("Microsoft Sans Serif, 8.25pt")>
        Public Property ListFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("ListFont"), Global.System.Drawing.Font)
            End Get
            Set
                Me("ListFont") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("Microsoft Sans Serif, 8.25pt, style=Bold")>
        Public Property ListFontChecked() As Global.System.Drawing.Font
            Get
                Return CType(Me("ListFontChecked"), Global.System.Drawing.Font)
            End Get
            Set
                Me("ListFontChecked") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property FuzzyMatching() As Integer
            Get
                Return CType(Me("FuzzyMatching"), Integer)
            End Get
            Set
                Me("FuzzyMatching") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("White")>
        Public Property ListColour1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ListColour1"), Global.System.Drawing.Color)
            End Get
            Set
                Me("ListColour1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("Gainsboro")>
        Public Property ListColour2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ListColour2"), Global.System.Drawing.Color)
            End Get
            Set
                Me("ListColour2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting()>
        Public Property PathList() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("PathList"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("PathList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting()>
        Public Property PathFlags() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("PathFlags"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("PathFlags") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting()>
        Public Property FilterList() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("FilterList"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("FilterList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("*.*")>
        Public Property FileFilter_current() As String
            Get
                Return CType(Me("FileFilter_current"), String)
            End Get
            Set
                Me("FileFilter_current") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting()>
        Public Property ExcludeList() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("ExcludeList"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("ExcludeList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
        Public Property ExcludeFilter_current() As String
            Get
                Return CType(Me("ExcludeFilter_current"), String)
            End Get
            Set
                Me("ExcludeFilter_current") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting()>
        Public Property FileTypeNames() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("FileTypeNames"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("FileTypeNames") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting()>
        Public Property FileTypeFilters() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("FileTypeFilters"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("FileTypeFilters") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting()>
        Public Property SelectionPatterns() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("SelectionPatterns"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("SelectionPatterns") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property FileSizeAny() As Boolean
            Get
                Return CType(Me("FileSizeAny"), Boolean)
            End Get
            Set
                Me("FileSizeAny") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property FileSizeMax() As Double
            Get
                Return CType(Me("FileSizeMax"), Double)
            End Get
            Set
                Me("FileSizeMax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property FileSizeMin() As Double
            Get
                Return CType(Me("FileSizeMin"), Double)
            End Get
            Set
                Me("FileSizeMin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property DateAny() As Integer
            Get
                Return CType(Me("DateAny"), Integer)
            End Get
            Set
                Me("DateAny") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("2099-12-31")>
        Public Property DateMax() As Date
            Get
                Return CType(Me("DateMax"), Date)
            End Get
            Set
                Me("DateMax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("1990-01-01")>
        Public Property DateMin() As Date
            Get
                Return CType(Me("DateMin"), Date)
            End Get
            Set
                Me("DateMin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property ReadTags() As Boolean
            Get
                Return CType(Me("ReadTags"), Boolean)
            End Get
            Set
                Me("ReadTags") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property Check_Album() As Boolean
            Get
                Return CType(Me("Check_Album"), Boolean)
            End Get
            Set
                Me("Check_Album") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property Check_Title() As Boolean
            Get
                Return CType(Me("Check_Title"), Boolean)
            End Get
            Set
                Me("Check_Title") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property Check_Artist() As Boolean
            Get
                Return CType(Me("Check_Artist"), Boolean)
            End Get
            Set
                Me("Check_Artist") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property Check_Mod_Date() As Boolean
            Get
                Return CType(Me("Check_Mod_Date"), Boolean)
            End Get
            Set
                Me("Check_Mod_Date") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property Check_Create_Date() As Boolean
            Get
                Return CType(Me("Check_Create_Date"), Boolean)
            End Get
            Set
                Me("Check_Create_Date") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property Check_Hash() As Boolean
            Get
                Return CType(Me("Check_Hash"), Boolean)
            End Get
            Set
                Me("Check_Hash") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("False")>
        Public Property Check_Name() As Boolean
            Get
                Return CType(Me("Check_Name"), Boolean)
            End Get
            Set
                Me("Check_Name") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property Check_Size() As Boolean
            Get
                Return CType(Me("Check_Size"), Boolean)
            End Get
            Set
                Me("Check_Size") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("<?xml version=""1.0"" encoding=""utf-16""?><ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string><string>100</string></ArrayOfString>")>
        Public Property FileListColWidths() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("FileListColWidths"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("FileListColWidths") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("<?xml version=""1.0"" encoding=""utf-16""?><ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><string>200</string><string>200</string></ArrayOfString>")>
        Public Property PathListColWidths() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("PathListColWidths"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("PathListColWidths") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("50, 50")>
        Public Property Form_Location() As Global.System.Drawing.Size
            Get
                Return CType(Me("Form_Location"), Global.System.Drawing.Size)
            End Get
            Set
                Me("Form_Location") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("1086, 705")>
        Public Property Form_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("Form_Size"), Global.System.Drawing.Size)
            End Get
            Set
                Me("Form_Size") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property Form_Maximized() As Integer
            Get
                Return CType(Me("Form_Maximized"), Integer)
            End Get
            Set
                Me("Form_Maximized") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
        Public Property Rename_Prefix() As String
            Get
                Return CType(Me("Rename_Prefix"), String)
            End Get
            Set
                Me("Rename_Prefix") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("")>
        Public Property Rename_Suffix() As String
            Get
                Return CType(Me("Rename_Suffix"), String)
            End Get
            Set
                Me("Rename_Suffix") = value
            End Set
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.DuplicateCleaner.My.MySettings
            Get
                Return Global.DuplicateCleaner.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
