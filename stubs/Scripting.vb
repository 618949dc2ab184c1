' Stand-in for the COM Scripting runtime (scrrun.dll), which this machine does not have. It holds
' only the members ExportWiZ calls and lists this machine's drives from System.IO.DriveInfo.
Namespace Global.Scripting

    Public Class FileSystemObject

        ''' <summary>One Drive for each drive or mount that DriveInfo reports.</summary>
        Public ReadOnly Property Drives As List(Of Drive)
            Get
                Dim all As New List(Of Drive)
                For Each info As System.IO.DriveInfo In System.IO.DriveInfo.GetDrives()
                    all.Add(New Drive(info))
                Next
                Return all
            End Get
        End Property

    End Class

    Public Class Drive

        Private ReadOnly Info As System.IO.DriveInfo

        Friend Sub New(ByVal info As System.IO.DriveInfo)
            Me.Info = info
        End Sub

        ''' <summary>The drive's root without its trailing backslash: "E:" on Windows, "/" here.</summary>
        Public ReadOnly Property Path As String
            Get
                Return Info.Name.TrimEnd("\"c)
            End Get
        End Property

    End Class

End Namespace
