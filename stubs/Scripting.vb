' Stand-in for the COM library Scripting (FileSystemObject, Drive): there is no COM here, so
' NService's CreateInstance of it fails and NService goes on with its own fallback. Only the
' members NService.serial calls.
Namespace Scripting

    Public Class FileSystemObject
        ''' <summary>"c:\x" gives "c:"; a path with no drive gives its root.</summary>
        Public Function GetDriveName(ByVal path As String) As String
            If path.Length >= 2 AndAlso path(1) = ":"c Then Return path.Substring(0, 2)
            Return IO.Path.GetPathRoot(path)
        End Function

        Public Function GetDrive(ByVal driveSpec As String) As Drive
            Return New Drive(New IO.DriveInfo(If(driveSpec.EndsWith(":"), driveSpec & "\", driveSpec)))
        End Function
    End Class

    Public Class Drive
        Private ReadOnly _info As IO.DriveInfo

        Friend Sub New(ByVal info As IO.DriveInfo)
            _info = info
        End Sub

        ''' <summary>A number that stays the same for one volume: its name, format and size.</summary>
        Public ReadOnly Property SerialNumber As Integer
            Get
                Return (_info.Name & "|" & _info.DriveFormat & "|" & _info.TotalSize).GetHashCode()
            End Get
        End Property
    End Class
End Namespace
