''' <summary>
''' Globals shared by the forms: the custom status labels, which frmMain loads and frmSetup writes,
''' and the program's own folder.
''' </summary>
Module modGlobals
    Public gstrUserDtrHigh As String
    Public gstrUserDtrLow As String
    Public gstrUserRtsHigh As String
    Public gstrUserRtsLow As String

    'Folder of the exe, where the help file lies
    Public mgstrAppPath As String = My.Application.Info.DirectoryPath
End Module
