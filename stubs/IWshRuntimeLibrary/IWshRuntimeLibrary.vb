' Stand-in for the Windows Script Host object library (a COM library of Windows), holding only
' what Settings.vb calls to write the startup shortcut. Save writes a plain text file holding
' the target, the working folder and the description, one a line.
Public Interface IWshShortcut
    Property TargetPath As String
    Property WorkingDirectory As String
    Property Description As String
    Sub Save()
End Interface

Public Class WshShellClass
    Public Function CreateShortcut(ByVal pathLink As String) As Object
        Return New WshShortcut(pathLink)
    End Function
End Class

Friend Class WshShortcut
    Implements IWshShortcut
    Private ReadOnly fullName As String
    Public Property TargetPath As String Implements IWshShortcut.TargetPath
    Public Property WorkingDirectory As String Implements IWshShortcut.WorkingDirectory
    Public Property Description As String Implements IWshShortcut.Description
    Public Sub New(ByVal fullName As String)
        Me.fullName = fullName
    End Sub
    Public Sub Save() Implements IWshShortcut.Save
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(fullName)))
        File.WriteAllLines(fullName, {TargetPath, WorkingDirectory, Description})
    End Sub
End Class
