' Shows a form that drives an I87123W master module in a chosen slot: the user picks slot and
' baud, initializes the master, adds one node, writes SDO data to it, then removes the node and
' shuts the master down. The combo handlers store the choices in fields, and every library call
' reads them from there. Each button handler enables or disables the other controls on success, so
' the order Initial, AddNode, Write or Remove, Shutdown is kept. The serial handle opened at load
' is handed to the master on initialization.
Option Strict Off
Option Explicit On

Imports XPacNET
Imports I87123W_Net
Imports I87123W_Net.I87123W

Public Class Form1
    Inherits System.Windows.Forms.Form
#Region " Windows 窗體設計工具產生的程式碼 "

    Public Sub New()
        MyBase.New()

        '這個呼叫為 Windows 窗體設計工具所必須的。
        InitializeComponent()

        '在 InitializeComponent() 呼叫之後加入任何初始設定
    End Sub

#End Region

    ''' <summary>
    ''' Slot, baud index and node id as last chosen in the combos; they are locked once the master
    ''' or node is set up, so later calls target the same module and node.
    ''' </summary>
    Private SLOT As Byte
    Private BAUD As Byte
    Private NODE As Byte
    Private DelayTime As UInt16
    ''' <summary>
    ''' Block mode 1 is passed to every library call that takes it.
    ''' </summary>
    Private BlockMode As Byte = 1
    ''' <summary>
    ''' Return code of the last library call; 0 means success.
    ''' </summary>
    Private ret As UInt16
    Private errstr As String
    Private PORT As System.IntPtr

    ''' <summary>
    ''' Starts with only slot and baud selectable, and opens COM1 at 115200 baud, 8N1, keeping the
    ''' handle in PORT for InitMaster.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SLOT = 0
        BAUD = 0
        NODE = 1
        Combo_Slot.Enabled = True
        Combo_Baud.Enabled = True
        Combo_Node.Enabled = False
        Combo_Slot.SelectedIndex = 0
        Combo_Baud.SelectedIndex = 0
        Combo_Node.SelectedIndex = 0
        Combo_Len.SelectedIndex = 0
        Btn_AddNode.Enabled = False
        Btn_AddNode.Visible = True
        Btn_Remove.Enabled = False
        Pal_SDO.Enabled = False
        PORT = XPac.uart_Open("COM1:,115200,N,8,1")
    End Sub

    ''' <summary>
    ''' Shuts down the master on the current slot whether or not it was initialized; the return code
    ''' is ignored.
    ''' </summary>
    Private Sub Form1_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        I87123_ShutdownMaster(SLOT)
    End Sub

    Private Sub Combo_Slot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Slot.SelectedIndexChanged
        SLOT = Combo_Slot.SelectedIndex
    End Sub

    ''' <summary>
    ''' Maps the baud index to the delay passed to AddNode, e.g. index 1 gives 7 and indexes 5 to 7
    ''' give 0; any other index keeps the previous delay.
    ''' </summary>
    Private Sub Combo_Baud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Baud.SelectedIndexChanged
        BAUD = Combo_Baud.SelectedIndex
        Select Case BAUD
            Case 0
                DelayTime = 15
            Case 1
                DelayTime = 7
            Case 2
                DelayTime = 3
            Case 3, 4
                DelayTime = 1
            Case 5, 6, 7
                DelayTime = 0
        End Select
    End Sub

    Private Sub Combo_Node_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Node.SelectedIndexChanged
        ' Node ids are 1-based: list entry 0 is node 1.
        NODE = Combo_Node.SelectedIndex + 1
    End Sub

    Private Sub Btn_Initial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Initial.Click
        ' On success slot and baud are locked, because the master now runs with them.
        ret = I87123_InitMaster(SLOT, PORT, 0, BAUD, BlockMode)
        If ret <> 0 Then
            errstr = "Initial Error, = " + ret.ToString("D")
            MessageBox.Show(errstr)
        Else
            Combo_Slot.Enabled = False
            Combo_Baud.Enabled = False
            Combo_Node.Enabled = True
            Btn_Initial.Enabled = False
            Btn_Initial.Visible = False
            Btn_Shutdown.Enabled = True
            Btn_AddNode.Enabled = True
            Btn_AddNode.Visible = True
        End If
    End Sub

    Private Sub Btn_Shutdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Shutdown.Click
        ' On success the form returns to its starting state, with SDO writing disabled.
        ret = I87123_ShutdownMaster(SLOT)
        If ret <> 0 Then
            errstr = "Shutdown Error, = " + ret.ToString("D")
            MessageBox.Show(errstr)
        Else
            Combo_Slot.Enabled = True
            Combo_Baud.Enabled = True
            Combo_Node.Enabled = False
            Btn_Initial.Enabled = True
            Btn_Initial.Visible = True
            Btn_Shutdown.Enabled = False
            Btn_AddNode.Enabled = False
            Btn_AddNode.Visible = True
            Btn_Remove.Enabled = False
            Pal_SDO.Enabled = False
        End If
    End Sub

    Private Sub Btn_AddNode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_AddNode.Click
        ' Adds NODE with the delay for the chosen baud; on success the node choice is locked, so
        ' Remove and SDO writes use the same node.
        ret = I87123_AddNode(SLOT, NODE, 1, DelayTime, 200, BlockMode)
        If ret <> 0 Then
            errstr = "AddNode Error, = " + ret.ToString("D")
            MessageBox.Show(errstr)
        Else
            Btn_AddNode.Enabled = False
            Btn_AddNode.Visible = False
            Btn_Remove.Enabled = True
            Combo_Node.Enabled = False
            Pal_SDO.Enabled = True
        End If
    End Sub

    Private Sub Btn_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Remove.Click
        ' On success the node can be chosen and added again.
        ret = I87123_RemoveNode(SLOT, NODE, BlockMode)
        If ret <> 0 Then
            errstr = "RemoveNode Error, = " + ret.ToString("D")
            MessageBox.Show(errstr)
        Else
            Btn_Remove.Enabled = False
            Btn_AddNode.Enabled = True
            Btn_AddNode.Visible = True
            Combo_Node.Enabled = True
            Pal_SDO.Enabled = False
        End If
    End Sub

    Private Sub Btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Clear.Click
        List_SDOData.Items.Clear()
    End Sub

    ''' <summary>
    ''' Lets through only hex digits and backspace (char code 8) in the index, subindex and data
    ''' boxes.
    ''' </summary>
    Private Sub Check_Is_Hex(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text_SubIndex.KeyPress, Text_Index.KeyPress, Text_D3.KeyPress, Text_D2.KeyPress, Text_D1.KeyPress, Text_D0.KeyPress
        If (("1234567890ABCDEFabcdef".IndexOf(e.KeyChar) = -1) And (Convert.ToInt16(e.KeyChar) <> 8)) Then
            ' not number : 1234567890 , character : ABCDEFabcdef , or backspace
            e.Handled = True
        End If
    End Sub

    Private Sub Btn_WriteSDO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_WriteSDO.Click
        Dim idx As UInt16
        Dim text As String
        Dim idx16 As UInt16
        Dim subIdx As Byte
        Dim SDOLen As Byte
        ' DataArray has room for the up to four data bytes; bytes beyond SDOLen stay 0.
        Dim DataArray(4) As Byte
        Dim OutDataArray(8) As Byte
        Dim OutDataLen As UInt16

        ' The boxes in use are parsed as hex, e.g. "1000" gives 4096. An empty box in use makes
        ' the conversion throw.
        idx16 = Convert.ToUInt16(Text_Index.Text, 16)
        subIdx = Convert.ToByte(Text_SubIndex.Text, 16)
        ' Length index 0..3 gives 1..4 bytes. Only the data boxes within the length are parsed.
        SDOLen = Combo_Len.SelectedIndex + 1
        DataArray(0) = Convert.ToByte(Text_D0.Text, 16)
        If SDOLen > 1 Then DataArray(1) = Convert.ToByte(Text_D1.Text, 16)
        If SDOLen > 2 Then DataArray(2) = Convert.ToByte(Text_D2.Text, 16)
        If SDOLen > 3 Then DataArray(3) = Convert.ToByte(Text_D3.Text, 16)
        ret = I87123_SDOWriteData(SLOT, NODE, idx16, subIdx, SDOLen, DataArray, OutDataLen, OutDataArray, BlockMode)
        ' Return code 25 is not shown as an error; the reply is still listed, marked "Write
        ' Abort".
        If ((ret <> 0) And ret <> 25) Then
            errstr = "SDO Write Error, = " + ret.ToString("D")
            MessageBox.Show(errstr)
        Else
            ' For example, index 0x1017 and subindex 0 give "1017-00: ", followed by each returned
            ' byte as two hex digits.
            text = idx16.ToString("X4") + "-" + subIdx.ToString("X2") + ": "
            ' Skips the loop when no bytes came back.
            If (OutDataLen <> 0) Then
                For idx = 0 To OutDataLen - 1
                    text = text + OutDataArray(idx).ToString("X2") + " "
                Next
            End If
            If (ret = 25) Then
                text = text & ": Write Abort"
            Else
                text = text & ": Write OK"
            End If
            List_SDOData.Items.Add(text)
        End If

    End Sub

End Class
