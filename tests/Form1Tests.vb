Imports System.Reflection
Imports SDO_Write

''' <summary>
''' Drives Form1 as the program runs it, on the stand-in driver in stubs/. The stand-in's state is
''' shared, so these tests stay in one class (never run at once), and each closes its form, which
''' shuts the master down.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ' The form under test, closed after each test.
    Private form As Form1

    ''' <summary>
    ''' Application.DoEvents processes the window messages that showing the form queued, so the
    ''' tests read the form's state only after those messages are handled.
    ''' </summary>
    Private Sub Show()
        form = New Form1()
        form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test and disposes it afterwards, so every
    ''' test ends by closing whichever form the field holds last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
    End Sub

    ''' <summary>
    ''' This reads a private instance field by reflection. GetField returns Nothing for a name the
    ''' form lacks, so a renamed field makes GetValue throw instead of returning a value.
    ''' </summary>
    Private Function Field(ByVal name As String) As Object
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    ''' <summary>Clicks the button; returns whether a message box showed (it is closed).</summary>
    Private Shared Function Click(ByVal button As Button) As Boolean
        Dim shown As Boolean = False
        ' The timer's Tick runs only while messages are pumped, which happens inside a modal loop
        ' during the click. Its handler takes any open form that is not a Form1 to be the message
        ' and closes it. Ticks that come after the Using block disposes the timer are not counted.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms
                        If Not TypeOf open Is Form1 Then
                            shown = True
                            open.Close()
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            button.PerformClick()
        End Using
        Return shown
    End Function

    ''' <summary>
    ''' This is the state before the master starts: slot and baud can still be changed, node and SDO
    ''' controls are locked, and the Initial button is visible.
    ''' </summary>
    Private Sub AssertStartState()
        Assert.True(form.Combo_Slot.Enabled)
        Assert.True(form.Combo_Baud.Enabled)
        Assert.False(form.Combo_Node.Enabled)
        Assert.False(form.Pal_SDO.Enabled)
        Assert.True(form.Btn_Initial.Visible)
    End Sub

    ''' <summary>
    ''' A click that shows no message counts as success. StartMaster and AddNode chain, so AddNode
    ''' also starts the master.
    ''' </summary>
    Private Sub StartMaster()
        Show()
        Assert.False(Click(form.Btn_Initial))
    End Sub

    Private Sub AddNode()
        StartMaster()
        Assert.False(Click(form.Btn_AddNode))
    End Sub

    <Fact>
    Public Sub Start_OpensPortAndShowsStartState()
        Show()
        Assert.NotEqual(IntPtr.Zero, Field("PORT"))
        AssertStartState()
        Assert.Equal(0, form.Combo_Slot.SelectedIndex)
        Assert.Equal(0, form.Combo_Baud.SelectedIndex)
    End Sub

    <Fact>
    Public Sub InitialMaster_LocksSlotAndBaud()
        StartMaster()
        Assert.False(form.Combo_Slot.Enabled)
        Assert.False(form.Combo_Baud.Enabled)
        Assert.False(form.Btn_Initial.Visible)
        Assert.True(form.Btn_Shutdown.Enabled)
        Assert.True(form.Combo_Node.Enabled)
        Assert.True(form.Btn_AddNode.Enabled)
    End Sub

    <Fact>
    Public Sub Shutdown_ReturnsToStartState()
        AddNode()
        Assert.False(Click(form.Btn_Shutdown))
        AssertStartState()
        Assert.False(form.Btn_Remove.Enabled)
    End Sub

    <Fact>
    Public Sub AddNode_LocksNodeAndEnablesSdo()
        AddNode()
        Assert.False(form.Combo_Node.Enabled)
        Assert.True(form.Pal_SDO.Enabled)
        Assert.False(form.Btn_AddNode.Visible)
        Assert.True(form.Btn_Remove.Enabled)
    End Sub

    <Fact>
    Public Sub RemoveNode_GivesBackNodeList()
        AddNode()
        Assert.False(Click(form.Btn_Remove))
        Assert.True(form.Combo_Node.Enabled)
        Assert.True(form.Btn_AddNode.Visible)
        Assert.True(form.Btn_AddNode.Enabled)
        Assert.False(form.Pal_SDO.Enabled)
    End Sub

    <Fact>
    Public Sub SendSdo_ListsWrittenAndAbortedReplies()
        AddNode()
        ' The second length entry gives two bytes, E8 03, which 1017:00 accepts, so the reply is
        ' 60 17 10 00 00 00 00 00. For 1000:00 the single byte passes the 1 to 4 check but hits
        ' the read-only entry. Its abort code 06010002 is sent low byte first as 02 00 01 06.
        form.Text_Index.Text = "1017"
        form.Combo_Len.SelectedIndex = 1
        form.Text_D0.Text = "E8"
        form.Text_D1.Text = "03"
        Assert.False(Click(form.Btn_WriteSDO))
        form.Text_Index.Text = "1000"
        form.Combo_Len.SelectedIndex = 0
        ' A one-byte write may leave the unused data boxes empty.
        form.Text_D1.Text = ""
        form.Text_D2.Text = ""
        form.Text_D3.Text = ""
        Assert.False(Click(form.Btn_WriteSDO))
        Assert.Equal({"1017-00: 60 17 10 00 00 00 00 00 : Write OK", "1000-00: 80 00 10 00 02 00 01 06 : Write Abort"},
                     form.List_SDOData.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub Clear_EmptiesTheList()
        AddNode()
        ' This send uses the form's default entries. Whether the write succeeds or aborts, it
        ' still adds a line, which is all the test needs before clearing.
        Assert.False(Click(form.Btn_WriteSDO))
        Assert.NotEmpty(form.List_SDOData.Items)
        Assert.False(Click(form.Btn_Clear))
        Assert.Empty(form.List_SDOData.Items)
    End Sub

    <Fact>
    Public Sub HexBoxes_RefuseNonHexKeys()
        Show()
        Dim onKeyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Only G must be refused. Lower-case f is a hex digit, and ChrW(8), backspace, is let
        ' through for editing.
        For Each key As Char In "Gf" & ChrW(8)
            Dim press As New KeyPressEventArgs(key)
            ' OnKeyPress is protected, so it is invoked by reflection to raise the box's KeyPress
            ' handlers directly.
            onKeyPress.Invoke(form.Text_D0, {press})
            Assert.Equal(key = "G"c, press.Handled)
        Next
    End Sub

    <Fact>
    Public Sub Closing_ShutsTheMasterDown()
        StartMaster()
        form.Close()
        ' If closing had left the master started, this second InitMaster would return
        ' AlreadyStarted and show a message.
        StartMaster()
        Assert.True(form.Btn_Shutdown.Enabled)
    End Sub

    <Fact>
    Public Sub Baud_FasterSpeedsGiveSmallerDelay()
        Show()
        ' The index is reset to 0 first so the change to 3 or 5 is a real change and raises
        ' SelectedIndexChanged.
        form.Combo_Baud.SelectedIndex = 0
        form.Combo_Baud.SelectedIndex = 3
        Assert.Equal(1US, Field("DelayTime"))
        form.Combo_Baud.SelectedIndex = 0
        form.Combo_Baud.SelectedIndex = 5
        Assert.Equal(0US, Field("DelayTime"))
    End Sub

    <Fact>
    Public Sub InitialMaster_OnEmptySlot_ShowsErrorAndStaysUnlocked()
        Show()
        form.Combo_Slot.SelectedIndex = 3
        Assert.True(Click(form.Btn_Initial))
        AssertStartState()
    End Sub

    <Fact>
    Public Sub AddNode_NotOnBus_ShowsErrorAndKeepsSdoDisabled()
        StartMaster()
        form.Combo_Node.SelectedIndex = 8
        Assert.True(Click(form.Btn_AddNode))
        Assert.True(form.Combo_Node.Enabled)
        Assert.False(form.Pal_SDO.Enabled)
    End Sub

End Class
