Imports System.IO
Imports System.Threading.Tasks
Imports Xunit

''' <summary>
''' Tests drive Project1's Form1 through its buttons against a device table in a temporary file,
''' whose path the constructor puts in the ZNETADV_DEVICES environment variable before creating the
''' form. Command1 fills the device list, a focused row picks a device, Command2 loads its six
''' settings into text boxes, and Command3 writes them back after the password dialog. Every click
''' goes through Click, which answers each modal window until the click returns, so assertions
''' compare the exact sequence of message box texts. xUnit builds a new instance, form and file for
''' each test and disposes them afterwards.
''' </summary>
Public Class Project1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each device line holds IP, MAC, type number, version, a flag, port and the value later typed
    ''' as password; the KEY=VALUE lines after it are that device's settings. Type 18 uses the
    ''' C1_/CAN..1 keys and type 20 the CAN1_ keys, so Command2 on the type-20 row yields new-one,
    ''' 4003, its DES_IP1 value, 4004, 250 and 1.
    ''' </summary>
    Private Const Table As String =
        "device 192.0.2.11 00-14-97-0F-00-11 18 V1.10 0 4001 88888" & vbLf &
        "NAME=old-one" & vbLf & "C1_PORT=4001" & vbLf & "CANBAUD1=500" & vbLf &
        "CANDESIP1=192.0.2.100" & vbLf & "CANDESPORT1=4002" & vbLf & "CANLISTENMD1=0" & vbLf &
        "device 192.0.2.20 00-14-97-0F-00-20 20 V2.01 1 4001 88888" & vbLf &
        "NAME=new-one" & vbLf & "CAN1_WORK_PORT=4003" & vbLf & "CAN1_DES_IP1=192.0.2.101" & vbLf &
        "CAN1_DES_PORT1=4004" & vbLf & "CAN1_BAUD=250" & vbLf & "CAN1_LISTEN_MD=1" & vbLf &
        "device 192.0.2.48 00-14-97-0F-00-48 48 V1.00 0 8000 88888" & vbLf & "NAME=netcom" & vbLf &
        "device 192.0.2.1 00-14-97-0F-00-01 1 V3.00 0 4001 88888" & vbLf & "NAME=zne" & vbLf

    ''' <summary>
    ''' Text box names in the order of every expected value array: name, work port, destination IP,
    ''' destination port, baud rate and mode.
    ''' </summary>
    Private Shared ReadOnly Fields As String() = {"Text_Name", "WORK_PORT", "DSP_IP_1", "DSP_PORT_1", "CAN_1_BAUD", "CAN_1_WORK_MODE"}
    Private ReadOnly m_table As String = Path.GetTempFileName()
    Private ReadOnly m_form As Form

    Public Sub New()
        File.WriteAllText(m_table, Table)
        Environment.SetEnvironmentVariable("ZNETADV_DEVICES", m_table)
        m_form = CType(Activator.CreateInstance(Type.GetType("Project1.Form1, Project1")), Form)
        m_form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_form.Dispose()
        File.Delete(m_table)
    End Sub

    Private ReadOnly Property Devices As ListView
        Get
            Return Find(Of ListView)(m_form, "ListView_Dev")
        End Get
    End Property

    ''' <summary>Clicks a button and answers the modal windows it opens; returns their messages.</summary>
    Private Function Click(ByVal button As String, Optional ByVal password As String = "", Optional ByVal cancel As Boolean = False) As List(Of String)
        ' The timer has to be running before PerformClick, which returns only once every modal
        ' window it opened is closed; its ticks run inside those windows' message loops.
        Using modals As New Modals(password, cancel)
            Find(Of Button)(m_form, button).PerformClick()
            Return modals.Messages
        End Using
    End Function

    ''' <summary>Selects the listed device at that IP as a click on its row would.</summary>
    Private Sub SelectDevice(ByVal ip As String)
        ' Rows are matched after trimming at the first zero byte, and First throws when no row has
        ' that IP.
        Devices.Items.Cast(Of ListViewItem)().First(Function(item) Text(item.Text) = ip).Focused = True
    End Sub

    Private Sub SearchAndSelect(ByVal ip As String)
        Click("Command1")
        SelectDevice(ip)
    End Sub

    ''' <summary>The text up to the first zero byte: the list shows the whole native buffer.</summary>
    Private Shared Function Text(ByVal s As String) As String
        Return s.Split(ChrW(0))(0)
    End Function

    Private Function FieldValues() As String()
        Return Fields.Select(Function(name) Find(Of TextBox)(m_form, name).Text).ToArray()
    End Function

    <Fact>
    Public Sub SearchListsEveryDeviceWithItsTypeAndAPortFromType48Up()
        Click("Command1")
        ' One string per row with its subitems joined by |; only the type-48 row carries a fourth
        ' column, its port.
        Dim rows = Devices.Items.Cast(Of ListViewItem)().Select(Function(item) String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) Text(s.Text)))).ToArray()
        Assert.Equal({"192.0.2.11| 18(CANET-100)|00-14-97-0F-00-11",
                      "192.0.2.20| 20(CANET-100T)|00-14-97-0F-00-20",
                      "192.0.2.48| 48(NETCOM-400)|00-14-97-0F-00-48| 8000",
                      "192.0.2.1| 1(ZNE-100)|00-14-97-0F-00-01"}, rows)
    End Sub

    <Fact>
    Public Sub GetDetailsFillsTheSixFieldsOfEitherModel()
        SearchAndSelect("192.0.2.20")
        Assert.Equal({"获取信息成功"}, Click("Command2"))
        Assert.Equal({"new-one", "4003", "192.0.2.101", "4004", "250", "1"}, FieldValues())

        SearchAndSelect("192.0.2.11")
        Assert.Equal({"获取信息成功"}, Click("Command2"))
        Assert.Equal({"old-one", "4001", "192.0.2.100", "4002", "500", "0"}, FieldValues())
    End Sub

    <Fact>
    Public Sub GetDetailsNeedsASelectedDeviceOfAKnownModelThatStillAnswers()
        Assert.Equal({"请选择一个设备"}, Click("Command2"))

        SearchAndSelect("192.0.2.1")
        ' Type 1 is in the table but is not one of the two models, so two message boxes appear in
        ' turn.
        Assert.Equal({"不支持此类型", "获取信息失败"}, Click("Command2"))

        ' The device is gone from the network after the search.
        File.WriteAllText(m_table, Table.Replace("00-14-97-0F-00-20", "00-14-97-0F-00-99"))
        ' No new search: the row still shows the old entry, but its MAC is no longer in the table.
        SelectDevice("192.0.2.20")
        Assert.Equal({"获取信息失败"}, Click("Command2"))
    End Sub

    <Fact>
    Public Sub SubmitWritesTheFieldsToEitherModel()
        For Each device In {New With {.IP = "192.0.2.20", .Values = {"new-two", "5003", "192.0.2.201", "5004", "125", "0"}},
                            New With {.IP = "192.0.2.11", .Values = {"old-two", "5001", "192.0.2.200", "5002", "1000", "1"}}}
            SearchAndSelect(device.IP)
            Click("Command2")
            For i As Integer = 0 To Fields.Length - 1
                Find(Of TextBox)(m_form, Fields(i)).Text = device.Values(i)
            Next
            ' A device that takes the change but does not keep it fails the read-back.
            Dim kept As String = File.ReadAllText(m_table)
            ' Polls every 10 ms until the submit has changed the file, then writes the snapshot
            ' back, so the read-back finds the old values; the Wait below checks that this
            ' happened within five seconds.
            Dim revert As Task = Task.Run(Sub()
                                              Do While File.ReadAllText(m_table) = kept
                                                  Threading.Thread.Sleep(10)
                                              Loop
                                              File.WriteAllText(m_table, kept)
                                          End Sub)
            Assert.Equal({"更改信息失败"}, Click("Command3", "88888"))
            Assert.True(revert.Wait(5000))
            Assert.Equal({"更改信息成功"}, Click("Command3", "88888"))

            ' Emptying the boxes and searching again makes the next assertion depend on what was
            ' stored, not on text left in the boxes.
            For Each field As TextBox In Fields.Select(Function(name) Find(Of TextBox)(m_form, name))
                field.Text = ""
            Next
            SearchAndSelect(device.IP)
            Assert.Equal({"获取信息成功"}, Click("Command2"))
            Assert.Equal(device.Values, FieldValues())
        Next
        Dim written As String = File.ReadAllText(m_table)
        ' Each model keeps its own key order in the file; the older model stores baud before the
        ' destination, unlike the field order.
        Assert.Contains("NAME=new-two" & vbLf & "CAN1_WORK_PORT=5003" & vbLf & "CAN1_DES_IP1=192.0.2.201" & vbLf & "CAN1_DES_PORT1=5004" & vbLf & "CAN1_BAUD=125" & vbLf & "CAN1_LISTEN_MD=0" & vbLf, written)
        Assert.Contains("NAME=old-two" & vbLf & "C1_PORT=5001" & vbLf & "CANBAUD1=1000" & vbLf & "CANDESIP1=192.0.2.200" & vbLf & "CANDESPORT1=5002" & vbLf & "CANLISTENMD1=1" & vbLf, written)
    End Sub

    <Fact>
    Public Sub SubmitChangesNothingWithAWrongPasswordOrACancelledDialog()
        SearchAndSelect("192.0.2.11")
        Click("Command2")
        Find(Of TextBox)(m_form, "Text_Name").Text = "renamed"

        Assert.Equal({"更改信息失败"}, Click("Command3", "wrong"))
        ' The file must equal the original table exactly, not merely keep the old name.
        Assert.Equal(Table, File.ReadAllText(m_table))

        Assert.Equal({"更改信息失败"}, Click("Command3", "88888", cancel:=True))
        Assert.Equal(Table, File.ReadAllText(m_table))
    End Sub
End Class
