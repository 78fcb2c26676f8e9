' Stand-in for Windows Script Host's COM library (IWshRuntimeLibrary), which can't be had here.
' It holds only the members Extra.CreateShortcut calls. Save writes the shortcut file as plain
' text lines holding what was set, not as a Windows .lnk file.
Namespace Global.IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Property Arguments As String
        Property WorkingDirectory As String
        Property Description As String
        Property IconLocation As String
        Sub Save()
    End Interface

    Public Class WshShell
        Public Function CreateShortcut(PathLink As String) As IWshShortcut
            Return New WshShortcut With {.FullName = PathLink}
        End Function
    End Class

    Friend Class WshShortcut
        Implements IWshShortcut

        Friend FullName As String
        Public Property TargetPath As String = "" Implements IWshShortcut.TargetPath
        Public Property Arguments As String = "" Implements IWshShortcut.Arguments
        Public Property WorkingDirectory As String = "" Implements IWshShortcut.WorkingDirectory
        Public Property Description As String = "" Implements IWshShortcut.Description
        Public Property IconLocation As String = "" Implements IWshShortcut.IconLocation

        Public Sub Save() Implements IWshShortcut.Save
            IO.File.WriteAllLines(FullName, {"TargetPath=" & TargetPath, "Arguments=" & Arguments,
                "WorkingDirectory=" & WorkingDirectory, "Description=" & Description, "IconLocation=" & IconLocation})
        End Sub
    End Class

End Namespace
