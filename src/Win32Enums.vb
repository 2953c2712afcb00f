' Win32 constants named by the declarations in HardLinkUtils, FileSystemNative and ShellFileHelper,
' with their documented Windows values. Only the members the code uses.

Partial Friend Module HardLinkUtils
    <Flags()> Friend Enum AccessRights As UInteger
        GenericRead = &H80000000UI
    End Enum

    <Flags()> Friend Enum ShareMode As UInteger
        Read = &H1
    End Enum

    Friend Enum CreationMode As UInteger
        OpenExisting = 3
    End Enum
End Module

Partial Friend Module FileSystemNative
    <Flags()> Friend Enum FileFlags As UInteger
        Normal = &H80
    End Enum
End Module

Partial Public NotInheritable Class ShellFileHelper
    Public Enum FileOperationType As UInteger
        FO_MOVE = 1
        FO_COPY = 2
        FO_DELETE = 3
    End Enum

    <Flags()> Public Enum FileOperationFlags As UShort
        FOF_SILENT = &H4
        FOF_RENAMEONCOLLISION = &H8
        FOF_NOCONFIRMATION = &H10
        FOF_ALLOWUNDO = &H40
        FOF_NOERRORUI = &H400
        FOF_WANTNUKEWARNING = &H4000
    End Enum
End Class
