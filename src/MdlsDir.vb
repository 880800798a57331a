''' <summary>
''' Sets module-wide application and settings folder paths, then creates the Error and Setting
''' subfolders under the application directory if they are missing.
''' </summary>
Module MdlsDir
    Public Dir_App, Dir_Sys As Object, Dir_Setting As String
    Public Enum Noe_Dir
        App_Path
        Data_Path
        Error_Path
        Pic_Path
        Setting_Path
        Report_Path
        BackUp_Path
        Massege_Path
        Sys_Path
    End Enum
    Public Sub Mdl_Dir_LoadDir()
        ' Both paths end with a backslash, so callers can append a file name directly.
        Dir_App = My.Application.Info.DirectoryPath & "\" : Dir_Sys = My.Application.Info.DirectoryPath & "\"
        Dir_Setting = My.Application.Info.DirectoryPath & "\Setting\"
        ' From here, a failing Exists or MkDir call is skipped silently, so a folder may still be
        ' missing afterwards.
        On Error Resume Next
        If Not IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Error") Then
            MkDir(My.Application.Info.DirectoryPath & "\Error")
        End If
        If Not IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Setting") Then
            MkDir(My.Application.Info.DirectoryPath & "\Setting")
        End If
    End Sub
End Module
