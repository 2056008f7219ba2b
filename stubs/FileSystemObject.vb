' Stand-in for the Windows Scripting Runtime's FileSystemObject, which does not exist off Windows.
' CreateObject("Scripting.FileSystemObject") finds this class by its ProgId. Only the drive serial
' number that GetComID reads is present; it comes from this machine's id.
Imports System.Runtime.InteropServices

Namespace Scripting
    <ProgId("Scripting.FileSystemObject"), ComVisible(True)>
    Public Class FileSystemObject
        Public ReadOnly Property Drives(ByVal DriveSpec As String) As Drive
            Get
                Return New Drive()
            End Get
        End Property
    End Class

    Public Class Drive
        ''' <summary>A 32-bit number, as a volume serial is, from the first eight hex digits of the machine id.</summary>
        Public ReadOnly Property SerialNumber As Integer
            Get
                For Each f As String In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                    If IO.File.Exists(f) Then Return Convert.ToInt32(IO.File.ReadAllText(f).Trim.Substring(0, 8), 16)
                Next
                Throw New IO.IOException("This machine has no id to take a serial number from.")
            End Get
        End Property
    End Class
End Namespace
