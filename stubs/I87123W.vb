' Stand-in for the device's driver: the CANopen master module in a slot of the controller rack
' (I87123W_Net). No CAN bus is driven; it simulates this rack, after CiA 301:
' - The rack holds one master module, in slot 0; slots 1 to 7 are empty. Its CAN bus holds slave
'   nodes 1, 2 and 3.
' - InitMaster fails for an empty slot, a zero port handle, a baud index outside 0..7, or a master
'   already started; else it starts the master. ShutdownMaster fails when the slot's master is not
'   started; else it stops it and forgets its nodes.
' - AddNode fails when the master is not started, the node is not on the bus, or is added already.
'   RemoveNode fails when the master is not started or the node was not added.
' - SDOWriteData fails when the master is not started, the node was not added, or the length is
'   not 1 to 4. Else the node answers the expedited SDO download from its object dictionary,
'   1000:00 (device type, 4 bytes, read-only) and 1017:00 (producer heartbeat time, 2 bytes,
'   writable), with the 8-byte reply frame: 60, index low, index high, subindex, 00 00 00 00 when
'   written (returns 0); 80, index low, index high, subindex, abort code low byte first when
'   aborted (returns 25).
' - Delay, the other literal arguments and BlockMode are taken as they come.
' See the README.

Namespace I87123W_Net

    Public Class I87123W

        ' Return codes. 0 is success; each failure has its own code.
        Private Const NoModule As UInt16 = 1
        Private Const BadPort As UInt16 = 2
        Private Const BadBaud As UInt16 = 3
        Private Const AlreadyStarted As UInt16 = 4
        Private Const NotStarted As UInt16 = 5
        Private Const NodeNotOnBus As UInt16 = 6
        Private Const NodeAlreadyAdded As UInt16 = 7
        Private Const NodeNotAdded As UInt16 = 8
        Private Const BadLength As UInt16 = 9
        Private Const SdoAborted As UInt16 = 25

        ' SDO abort codes (CiA 301).
        Private Const ObjectDoesNotExist As UInteger = &H6020000UI
        Private Const WriteToReadOnly As UInteger = &H6010002UI
        Private Const LengthMismatch As UInteger = &H6070010UI

        Private Const MasterSlot As Byte = 0
        Private Shared ReadOnly BusNodes As Byte() = {1, 2, 3}

        Private Shared started As Boolean
        Private Shared ReadOnly addedNodes As New List(Of Byte)

        Private Shared Function MasterStarted(ByVal Slot As Byte) As Boolean
            Return Slot = MasterSlot AndAlso started
        End Function

        Public Shared Function I87123_InitMaster(ByVal Slot As Byte, ByVal Port As IntPtr, ByVal Mode As Byte, ByVal Baud As Byte, ByVal BlockMode As Byte) As UInt16
            If Slot <> MasterSlot Then Return NoModule
            If Port = IntPtr.Zero Then Return BadPort
            If Baud > 7 Then Return BadBaud
            If started Then Return AlreadyStarted
            started = True
            Return 0
        End Function

        Public Shared Function I87123_ShutdownMaster(ByVal Slot As Byte) As UInt16
            If Not MasterStarted(Slot) Then Return NotStarted
            started = False
            addedNodes.Clear()
            Return 0
        End Function

        Public Shared Function I87123_AddNode(ByVal Slot As Byte, ByVal Node As Byte, ByVal Mode As Byte, ByVal DelayTime As UInt16, ByVal Timeout As UInt16, ByVal BlockMode As Byte) As UInt16
            If Not MasterStarted(Slot) Then Return NotStarted
            If Array.IndexOf(BusNodes, Node) < 0 Then Return NodeNotOnBus
            If addedNodes.Contains(Node) Then Return NodeAlreadyAdded
            addedNodes.Add(Node)
            Return 0
        End Function

        Public Shared Function I87123_RemoveNode(ByVal Slot As Byte, ByVal Node As Byte, ByVal BlockMode As Byte) As UInt16
            If Not MasterStarted(Slot) Then Return NotStarted
            If Not addedNodes.Remove(Node) Then Return NodeNotAdded
            Return 0
        End Function

        ''' <summary>
        ''' Sends DataLen bytes of Data to the node's entry Index:SubIndex as an expedited SDO
        ''' download, and puts the node's 8-byte reply frame into OutData.
        ''' </summary>
        Public Shared Function I87123_SDOWriteData(ByVal Slot As Byte, ByVal Node As Byte, ByVal Index As UInt16, ByVal SubIndex As Byte, ByVal DataLen As Byte, ByVal Data As Byte(), ByRef OutDataLen As UInt16, ByVal OutData As Byte(), ByVal BlockMode As Byte) As UInt16
            If Not MasterStarted(Slot) Then Return NotStarted
            If Not addedNodes.Contains(Node) Then Return NodeNotAdded
            If DataLen < 1 OrElse DataLen > 4 Then Return BadLength

            Dim abortCode As UInteger = 0
            If Index = &H1000 AndAlso SubIndex = 0 Then
                abortCode = WriteToReadOnly
            ElseIf Index = &H1017 AndAlso SubIndex = 0 Then
                If DataLen <> 2 Then abortCode = LengthMismatch
            Else
                abortCode = ObjectDoesNotExist
            End If

            OutData(0) = If(abortCode = 0, &H60, &H80)
            OutData(1) = CByte(Index And &HFF)
            OutData(2) = CByte(Index >> 8)
            OutData(3) = SubIndex
            For i As Integer = 0 To 3
                OutData(4 + i) = CByte((abortCode >> (8 * i)) And &HFF)
            Next
            OutDataLen = 8
            Return If(abortCode = 0, 0US, SdoAborted)
        End Function

    End Class

End Namespace
