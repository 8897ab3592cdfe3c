''' <summary>
''' Sets the folder paths the program uses, all under the executable's folder, and makes sure the
''' Error and Setting folders exist. Mdl_Dir_LoadDir must run before any code reads these paths,
''' because they stay Nothing until then.
''' </summary>
Module MdlsDir

    Public Enum Noe_Dir As Integer
        App_Path = 0
        Data_Path = 1
        Error_Path = 2
        Pic_Path = 3
        Setting_Path = 4
        Report_Path = 5
        BackUp_Path = 6
        Massege_Path = 7
        Sys_Path = 8
    End Enum

    Public Dir_Setting As String
    Public IS_Server As Boolean
    Public Dir_App As String, Dir_Sys As String, Dir_Report As String

    Public Sub Mdl_Dir_LoadDir()

        Dir_App = My.Application.Info.DirectoryPath & "\"
        Dir_Sys = My.Application.Info.DirectoryPath & "\"

        Dir_Setting = My.Application.Info.DirectoryPath & "\Setting\"

        ' Unlike the other paths, this one has no trailing backslash, so callers must add the
        ' separator before a file name.
        Dir_Report = My.Application.Info.DirectoryPath & "\Report"

        ' Any failure while creating the folders is ignored, so the sub returns normally even if a
        ' folder could not be made.
        On Error Resume Next

        If (Not IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Error")) Then
            MkDir(My.Application.Info.DirectoryPath & "\Error")
        End If

        If (Not IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Setting")) Then
            MkDir(My.Application.Info.DirectoryPath & "\Setting")
        End If

    End Sub


End Module
