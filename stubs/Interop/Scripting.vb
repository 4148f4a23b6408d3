' Stand-in for the Windows Scripting Runtime's FileSystemObject (COM), answering its drive
' questions from System.IO.DriveInfo.
Namespace Scripting
    Public Class FileSystemObject
        Public ReadOnly Property Drives() As List(Of Drive)
            Get
                Dim list As New List(Of Drive)
                For Each info As DriveInfo In DriveInfo.GetDrives()
                    list.Add(New Drive(info))
                Next
                Return list
            End Get
        End Property
    End Class

    Public Class FileSystemObjectClass
        Inherits FileSystemObject
    End Class

    Public Class Drive
        Private ReadOnly info As DriveInfo

        Friend Sub New(ByVal drive As DriveInfo)
            info = drive
        End Sub

        Public ReadOnly Property DriveLetter() As String
            Get
                Return Left(info.Name, 1)
            End Get
        End Property

        Public ReadOnly Property DriveType() As DriveType
            Get
                ' This returns .NET's DriveType, numbered one above FileSystemObject's for the
                ' same kind (Fixed is 3, not 2).
                Return info.DriveType
            End Get
        End Property

        Public ReadOnly Property IsReady() As Boolean
            Get
                Return info.IsReady
            End Get
        End Property

        Public ReadOnly Property FileSystem() As String
            Get
                Return info.DriveFormat
            End Get
        End Property

        Public ReadOnly Property FreeSpace() As Double
            Get
                Return info.AvailableFreeSpace
            End Get
        End Property

        Public ReadOnly Property TotalSize() As Double
            Get
                Return info.TotalSize
            End Get
        End Property

        Public ReadOnly Property VolumeName() As String
            Get
                Return info.VolumeLabel
            End Get
        End Property

        Public ReadOnly Property SerialNumber() As Integer
            Get
                ' This is always 0, where FileSystemObject gives the volume's serial number.
                Return 0
            End Get
        End Property
    End Class
End Namespace
