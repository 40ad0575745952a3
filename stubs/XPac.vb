' Stand-in for the device's driver: the controller's backplane serial port (XPacNET). It opens
' nothing; it only hands out a handle for a well-formed setting string. See the README.
Imports System.Text.RegularExpressions

Namespace XPacNET

    Public Class XPac

        Private Shared lastHandle As Integer

        ''' <summary>
        ''' Opens the port that a setting string such as "COM1:,115200,N,8,1" names. Returns a
        ''' non-zero handle, or IntPtr.Zero when the string names no COM port.
        ''' </summary>
        Public Shared Function uart_Open(ByVal Settings As String) As IntPtr
            If Settings Is Nothing OrElse Not Regex.IsMatch(Settings, "^COM[0-9]+:") Then
                Return IntPtr.Zero
            End If
            lastHandle += 1
            Return New IntPtr(lastHandle)
        End Function

    End Class

End Namespace
