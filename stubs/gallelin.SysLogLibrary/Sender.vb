' Stand-in for the gallelin.SysLogLibrary syslog sender, which no registry serves. It sends each
' message as one UDP datagram (RFC 3164) with the members the service calls.
Imports System.Net.Sockets
Imports System.Text

Namespace gallelin.SysLogLibrary

    Public Class Sender
        Public Enum Facility
            local0 = 16
        End Enum

        ''' <summary>True sends the text alone, without the priority and header.</summary>
        Public SendMessageTextOnly As Boolean = False

        Private ReadOnly _enuFacility As Facility
        Private ReadOnly _iPort As Integer

        Public Sub New(ByVal strHost As String, ByVal enuFacility As Facility, ByVal iPort As Integer)
            _enuFacility = enuFacility
            _iPort = iPort
        End Sub

        ''' <summary>Sends strText with severity notice (5).</summary>
        Public Sub Send(ByVal strHost As String, ByVal strText As String)
            Dim strPacket As String = strText
            If Not SendMessageTextOnly Then
                strPacket = "<" & (CInt(_enuFacility) * 8 + 5) & ">" & Now.ToString("MMM dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & " " & Environment.MachineName & " " & strText
            End If
            Dim abPacket() As Byte = Encoding.UTF8.GetBytes(strPacket)
            Using udp As New UdpClient()
                udp.Send(abPacket, abPacket.Length, strHost, _iPort)
            End Using
        End Sub
    End Class

End Namespace
