Option Strict Off
Option Explicit On
Partial Friend Class Form1
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
	End Sub

    Private Declare Sub Sleep Lib "kernel32.dll" (ByVal tm As Int32)

    '/**
    'Function:		ClearDevices
    'Description:	clear dev list
    '@brief		clear dev list
    'Calls: ListView_Dev.Items.Clear()
    'Called By: Command1_Click
    'Return:        none
    '*/
    Private Sub ClearDevices()
        ListView_Dev.Items.Clear()
    End Sub

    '/**
    'Function:		GetDevType
    'Description:	Get the dev string by type value.
    '@brief		Get the dev string by type value.
    'Calls: Str
    'Called By: Command1_Click
    'Input: 	
    '1. DevType value
    'Return:        Dev string
    '*/
    Private Function GetDevType(ByVal devtype As Byte) As String
        ' Two parallel tables: entry i of DevType_Base is the model named by DevString_Base(i).
        ' Only slots 0 to 13 are filled and searched, so adding a model means filling both tables
        ' and raising the loop bound at the For below.
        Dim DevType_Base(40) As Byte
        Dim DevString_Base(40) As String
        ' Str gives decimal text with a leading space for the sign, so type &H14 yields "
        ' 20(CANET-100T)" and an unlisted type such as 9 yields just " 9". Command2_Click and
        ' Command3_Click read the number back with Val, so the number must stay first.
        Dim result As String = Str(devtype)
        Dim i As Byte

        DevType_Base(0) = &H1S
        DevType_Base(1) = &H2S
        DevType_Base(2) = &H3S
        DevType_Base(3) = &H4S
        DevType_Base(4) = &H5S
        DevType_Base(5) = &H6S
        DevType_Base(6) = &H7S
        DevType_Base(7) = &H8S
        DevType_Base(8) = &H11S
        DevType_Base(9) = &H12S
        DevType_Base(10) = &H13S
        DevType_Base(11) = &H14S
        DevType_Base(12) = &H15S
        DevType_Base(13) = &H30S

        DevString_Base(0) = "ZNE-100"
        DevString_Base(1) = "ZNE-100T"
        DevString_Base(2) = "ZNE-10"
        DevString_Base(3) = "ZNE-200T"
        DevString_Base(4) = "NETCOM-10"
        DevString_Base(5) = "ZNE-200"
        DevString_Base(6) = "ZNE-10T"
        DevString_Base(7) = "ZNE-100TI"
        DevString_Base(8) = "CANET-E"
        DevString_Base(9) = "CANET-100"
        DevString_Base(10) = "CANET-200"
        DevString_Base(11) = "CANET-100T"
        DevString_Base(12) = "CANET-200T"
        DevString_Base(13) = "NETCOM-400"

        ' The bound 13 must match the last filled slot; the empty slots 14 to 40 hold 0 and
        ' Nothing.
        For i = 0 To 13 Step 1
            If DevType_Base(i) = devtype Then
                result = result & "(" & DevString_Base(i) & ")"

            End If

        Next i

        GetDevType = result

    End Function

    ''' <summary>
    ''' Broadcast search. The polling runs on the UI thread, so the form does not respond until it
    ''' ends.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim szip() As Byte
        Dim szver() As Byte
        Dim szmac() As Byte
        Dim DevType As Byte
        Dim ipmode As Byte
        Dim tcpport As Integer
        Dim i As Integer
        Dim item As System.Windows.Forms.ListViewItem
        ' The native search writes into these arrays through their first element, so they must be
        ' allocated before the call: 21 bytes for the IP, 21 for the version, 31 for the MAC.
        ReDim szip(20)
        ReDim szver(20)
        ReDim szmac(30)
        'clear listview
        ClearDevices()
        ZN_SearchAll()

        ' 201 rounds of 10 ms give a listening window of at least about 2 seconds. The inner While
        ' drains every result that arrived since the last sleep.
        For i = 0 To 200
            ' A return of 1 means a device was copied into the buffers. The same buffers are
            ' reused for each device without being zeroed.
            While ZN_GetSearchDev(szip(0), szver(0), szmac(0), DevType, ipmode, tcpport) = 1
                ' The first column is filled from szip. Command2_Click and Command3_Click read
                ' this text back as the device IP. GetString decodes all 21 bytes and stops at no
                ' zero byte.
                item = ListView_Dev.Items.Add(System.Text.Encoding.ASCII.GetString(szip))
                ''set type
                If item.SubItems.Count > 1 Then
                    item.SubItems(1).Text = GetDevType(DevType)
                Else
                    item.SubItems.Insert(1, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, GetDevType(DevType)))
                End If
                ''set MAC
                If item.SubItems.Count > 2 Then
                    item.SubItems(2).Text = System.Text.Encoding.ASCII.GetString(szmac)
                Else
                    item.SubItems.Insert(2, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, System.Text.Encoding.ASCII.GetString(szmac)))
                End If


                ''set Port
                If DevType >= &H30S Then
                    If item.SubItems.Count > 3 Then
                        item.SubItems(3).Text = Str(tcpport)
                    Else
                        item.SubItems.Insert(3, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, Str(tcpport)))
                    End If
                End If

            End While
            Sleep(10)
        Next i

    End Sub

    '/**
    'Function:		TryGetSelDev
    'Description:	Get the selected dev id. It will give the message if
    ' 				no selected object.
    '@brief		Get the selected dev id
    'Calls: ListView_Dev.FocusedItem Is Nothing, ListView_Dev.FocusedItem.Index
    'Called By: Command3_Click,  Sub Command2_Click
    'Input: 	
    '1. None
    'Output: 	Ignore
    'Return:        The id of the selected dev, or -1 if there is no selected dev
    '*/
    Private Function TryGetSelDev() As Integer
        ' The focused item decides, not SelectedItems. The value returned is an index into
        ' ListView_Dev.Items.
        If ListView_Dev.FocusedItem Is Nothing Then
            MsgBox("请选择一个设备")
            TryGetSelDev = -1

        Else
            TryGetSelDev = ListView_Dev.FocusedItem.Index
        End If

    End Function

    '/**
    'Function:		GetInfo_CANNew
    'Description:	Get extra info. 
    'Called By: Command2_Click
    'Input: 	
    '1. Dev type 
    '2. Dev IP 
    '3. Dev MAC
    'Output: 	Ignore
    'Return:        0: Error
    '1: Successful
    '*/
    Private Function GetInfo_CANNew(ByVal devtype As Byte, ByVal szip As String, ByVal szmac As String) As Integer

        Dim result As Integer
        Dim cfgbuf() As Byte
        Dim key As String

        ' Every ZN_GetDevConfigUDP call below is reached only after this call for the same MAC, IP
        ' and type returns 1.
        result = ZN_GetDevInfoUDPbyMACAndIP(szmac, szip, devtype)

        If result <> 1 Then

            GetInfo_CANNew = 0
            Exit Function
        End If
        ' One 101-byte buffer serves every key, is passed by its first element, and is not zeroed
        ' between reads.
        ReDim cfgbuf(100)
        ''get param from dev

        key = "NAME"
        ' A key that fails to read leaves its text box holding whatever it showed before.
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then
            Text_Name.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If
        ''set param
        key = "CAN1_WORK_PORT"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then

            WORK_PORT.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If

        key = "CAN1_DES_IP1"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then

            DSP_IP_1.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If

        key = "CAN1_DES_PORT1"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then

            DSP_PORT_1.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If


        key = "CAN1_BAUD"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then

            CAN_1_BAUD.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If

        key = "CAN1_LISTEN_MD"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then

            CAN_1_WORK_MODE.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If

        ' Only the result of the last key, CAN1_LISTEN_MD, is returned. Earlier failures do not
        ' change the return value.
        GetInfo_CANNew = result

    End Function

    '/**
    'Function:		GetInfo_CANOld
    'Description:	Get extra info. 
    'Called By: Command2_Click
    'Input: 	
    '1. Dev type 
    '2. Dev IP 
    '3. Dev MAC
    'Output: 	Ignore
    'Return:        0: Error
    '1: Successful
    '*/
    Private Function GetInfo_CANOld(ByVal devtype As Byte, ByVal szip As String, ByVal szmac As String) As Integer

        Dim result As Integer
        Dim cfgbuf() As Byte
        Dim key As String

        result = ZN_GetDevInfoUDPbyMACAndIP(szmac, szip, devtype)

        If result <> 1 Then

            GetInfo_CANOld = 0
            Exit Function
        End If
        ReDim cfgbuf(100)
        ''get param from dev

        key = "NAME"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then
            Text_Name.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If
        ''set param
        key = "C1_PORT"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then

            WORK_PORT.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If


        key = "CANBAUD1"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then

            CAN_1_BAUD.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If


        key = "CANDESIP1"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then

            DSP_IP_1.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If

        key = "CANDESPORT1"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then

            DSP_PORT_1.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If




        key = "CANLISTENMD1"
        result = ZN_GetDevConfigUDP(key, cfgbuf(0))
        If result = 1 Then

            CAN_1_WORK_MODE.Text = System.Text.Encoding.ASCII.GetString(cfgbuf)
        End If

        GetInfo_CANOld = result

    End Function

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim devtype_str As String
        Dim DevType As Byte
        Dim DevType_base As Integer
        Dim DevIndex
        Dim RetCode As Integer
        Dim szip As String
        Dim szmac As String

        DevIndex = TryGetSelDev()
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        If DevIndex = -1 Then
            Exit Sub

        End If

        ' Rows from Command1_Click always have subitems 1 and 2, so these reads do not go past the
        ' end.
        szip = ListView_Dev.Items.Item(DevIndex).Text
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        devtype_str = ListView_Dev.Items.Item(DevIndex).SubItems(1).Text
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        szmac = ListView_Dev.Items.Item(DevIndex).SubItems(2).Text

        ' Val reads the leading number and stops at "(". For example, " 20(CANET-100T)" gives 20.
        DevType = Val(devtype_str)
        ''check the dev type

        DevType_base = 0

        ' Types &H11 to &H13 (17 to 19) take the old key set and &H14 to &H15 (20 to 21) take the
        ' new one. This table must stay identical to the one in Command3_Click.
        If DevType = &H11S Then
            DevType_base = 1
        End If

        If DevType = &H12S Then
            DevType_base = 1
        End If

        If DevType = &H13S Then
            DevType_base = 1
        End If

        If DevType = &H14S Then
            DevType_base = 2
        End If


        If DevType = &H15S Then
            DevType_base = 2
        End If


        If DevType_base = 1 Then
            RetCode = GetInfo_CANOld(DevType, szip, szmac)

        ElseIf DevType_base = 2 Then
            RetCode = GetInfo_CANNew(DevType, szip, szmac)

        Else
            MsgBox("不支持此类型")

        End If


        If RetCode = 1 Then
            MsgBox("获取信息成功")
            Exit Sub

        End If

        MsgBox("获取信息失败")


    End Sub

    '/**
    'Function:		Modify_CANNew
    'Description:	modify the new dev, like CANet-200
    '@brief		modify the new dev, like CANet-200
    'Called By: Command3_Click
    'Input: 	
    '1. Dev type 
    '2. Dev IP 
    '3. Dev MAC
    'Output: 	Ignore
    'Return:        0: Error
    '1: Successful
    '*/
    Private Function Modify_CANNew(ByVal devtype As Byte, ByVal szip As String, ByVal szmac As String) As Integer
        Dim result As Integer
        Dim key As String

        Dim Password As String
        Dim cfgbuf() As Byte
        ' The dialog is modal. isOK() = 0 ends the function before anything is set or sent.
        My.Forms.CDlgPwd.ShowDialog()
        ''check if modi it
        If My.Forms.CDlgPwd.isOK() = 0 Then

            Modify_CANNew = 0
            Exit Function
        End If


        Password = My.Forms.CDlgPwd.Text1.Text

        result = 1


        ''The reset, can reduce the time of set cmd
        ZN_ResetModifyConfigUDP()

        key = "NAME"
        result = ZN_SetModifyConfigUDP(key, Text_Name.Text)

        key = "CAN1_WORK_PORT"

        result = result And ZN_SetModifyConfigUDP(key, WORK_PORT.Text)

        key = "CAN1_DES_IP1"
        result = result And ZN_SetModifyConfigUDP(key, DSP_IP_1.Text)

        key = "CAN1_DES_PORT1"
        result = result And ZN_SetModifyConfigUDP(key, DSP_PORT_1.Text)


        key = "CAN1_BAUD"
        result = result And ZN_SetModifyConfigUDP(key, CAN_1_BAUD.Text)

        key = "CAN1_LISTEN_MD"
        result = result And ZN_SetModifyConfigUDP(key, CAN_1_WORK_MODE.Text)

        ' A set that failed in any of the six fails the whole change before it is sent.
        If result <> 1 Then
            Modify_CANNew = 0
            Exit Function

        End If

        ''modify dev by mac and ip
        result = ZN_ModifyDevUDPbyMACAndIP(szmac, szip, Password, devtype)
        If result <> 1 Then
            Modify_CANNew = 0
            Exit Function
        End If

        ''get info again
        Sleep(4000)
        ' The read-back waits 4 seconds after the modify call; the old-model path waits 500 ms.
        result = ZN_GetDevInfoUDPbyMACAndIP(szmac, szip, devtype)


        If result <> 1 Then

            Modify_CANNew = 0
            Exit Function
        End If

        ReDim cfgbuf(100)

        ''check if all the local info has been modified

        ''Name
        key = "NAME"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(Text_Name.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANNew = 0
                Exit Function
            End If

        End If

        ''WORK_PORT
        key = "CAN1_WORK_PORT"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(WORK_PORT.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANNew = 0
                Exit Function
            End If

        End If

        ''DSP_IP_1
        key = "CAN1_DES_IP1"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(DSP_IP_1.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANNew = 0
                Exit Function
            End If

        End If

        ''DSP_PORT_1
        key = "CAN1_DES_PORT1"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(DSP_PORT_1.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANNew = 0
                Exit Function
            End If

        End If

        ''CAN_1_BAUD

        key = "CAN1_BAUD"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(CAN_1_BAUD.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANNew = 0
                Exit Function
            End If

        End If

        ''CAN_1_WORK_MODE
        key = "CAN1_LISTEN_MD"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(CAN_1_WORK_MODE.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANNew = 0
                Exit Function
            End If

        End If


        ' By this point result holds the ZN_GetDevInfoUDPbyMACAndIP result, which the check above
        ' has already required to be 1.
        Modify_CANNew = result


    End Function

    '/**
    'Function:		Modify_CANOld
    'Description:	modify the Old dev, like CANet-100
    '@brief		modify the Old dev, like CANet-100
    'Called By: Command3_Click
    'Input: 	
    '1. Dev type 
    '2. Dev IP 
    '3. Dev MAC
    'Output: 	Ignore
    'Return:        0: Error
    '1: Successful
    '*/
    Private Function Modify_CANOld(ByVal devtype As Byte, ByVal szip As String, ByVal szmac As String) As Integer
        Dim result
        Dim key As String

        Dim Password As String
        Dim cfgbuf() As Byte
        ' Same password dialog as Modify_CANNew, shown modally before any key is set.
        My.Forms.CDlgPwd.ShowDialog()
        ''check if modi it
        If My.Forms.CDlgPwd.isOK() = 0 Then

            Modify_CANOld = 0
            Exit Function
        End If


        Password = My.Forms.CDlgPwd.Text1.Text


        ''The reset, can reduce the time of set cmd
        ZN_ResetModifyConfigUDP()

        key = "NAME"
        result = ZN_SetModifyConfigUDP(key, Text_Name.Text)

        ' Old-model key names. Each must match the key used for the same field in GetInfo_CANOld
        ' and in the read-back below.
        key = "C1_PORT"

        result = result And ZN_SetModifyConfigUDP(key, WORK_PORT.Text)


        key = "CANDESIP1"
        result = result And ZN_SetModifyConfigUDP(key, DSP_IP_1.Text)

        key = "CANDESPORT1"
        result = result And ZN_SetModifyConfigUDP(key, DSP_PORT_1.Text)


        key = "CANBAUD1"
        result = result And ZN_SetModifyConfigUDP(key, CAN_1_BAUD.Text)

        key = "CANLISTENMD1"
        result = result And ZN_SetModifyConfigUDP(key, CAN_1_WORK_MODE.Text)

        If result <> 1 Then
            Modify_CANOld = 0
            Exit Function

        End If

        ''modify dev by mac and ip
        result = ZN_ModifyDevUDPbyMACAndIP(szmac, szip, Password, devtype)
        If result <> 1 Then
            Modify_CANOld = 0
            Exit Function

        End If

        ' 500 ms pause before the device info is read again.
        Sleep(500)
        ''get info again
        result = ZN_GetDevInfoUDPbyMACAndIP(szmac, szip, devtype)


        If result <> 1 Then

            Modify_CANOld = 0
            Exit Function
        End If

        ReDim cfgbuf(100)

        ''check if all the local info has been modified

        ''Name
        key = "NAME"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(Text_Name.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANOld = 0
                Exit Function
            End If

        End If

        ''WORK_PORT
        key = "C1_PORT"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(WORK_PORT.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANOld = 0
                Exit Function
            End If

        End If

        ''DSP_IP_1
        key = "CANDESIP1"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(DSP_IP_1.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANOld = 0
                Exit Function
            End If

        End If

        ''DSP_PORT_1
        key = "CANDESPORT1"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(DSP_PORT_1.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANOld = 0
                Exit Function
            End If

        End If

        ''CAN_1_BAUD

        key = "CANBAUD1"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(CAN_1_BAUD.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANOld = 0
                Exit Function
            End If

        End If

        ''CAN_1_WORK_MODE
        key = "CANLISTENMD1"
        If ZN_GetDevConfigUDP(key, cfgbuf(0)) = 1 Then
            If String.Compare(CAN_1_WORK_MODE.Text, System.Text.Encoding.ASCII.GetString(cfgbuf).Split(Chr(0))(0), StringComparison.Ordinal) <> 0 Then
                Modify_CANOld = 0
                Exit Function
            End If

        End If


        ' The constant 1 is returned once every read-back check is passed.
        Modify_CANOld = 1


    End Function

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        Dim devtype_str As String
        Dim DevType As Byte
        Dim DevType_Base As Integer
        Dim DevIndex
        Dim RetCode As Integer
        Dim szip As String
        Dim szmac As String

        DevIndex = TryGetSelDev()
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        If DevIndex = -1 Then
            Exit Sub

        End If
        szip = ListView_Dev.Items.Item(DevIndex).Text
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        devtype_str = ListView_Dev.Items.Item(DevIndex).SubItems(1).Text
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        'UPGRADE_WARNING: 无法解析默认属性。 更多信息 http://www.microsoft.com/chinese/ndp/useupgradewizard.asp
        szmac = ListView_Dev.Items.Item(DevIndex).SubItems(2).Text

        ' Same Val parse as Command2_Click: the leading decimal of the type column.
        DevType = Val(devtype_str)
        ''check the dev type

        DevType_Base = 0

        ' Must stay identical to the type table in Command2_Click. Types 17 to 19 go to
        ' Modify_CANOld and 20 to 21 go to Modify_CANNew.
        If DevType = &H11S Then
            DevType_Base = 1
        End If

        If DevType = &H12S Then
            DevType_Base = 1
        End If

        If DevType = &H13S Then
            DevType_Base = 1
        End If

        If DevType = &H14S Then
            DevType_Base = 2
        End If


        If DevType = &H15S Then
            DevType_Base = 2
        End If


        If DevType_Base = 1 Then
            RetCode = Modify_CANOld(DevType, szip, szmac)

        ElseIf DevType_Base = 2 Then
            RetCode = Modify_CANNew(DevType, szip, szmac)

        Else
            MsgBox("不支持此类型")

        End If


        If RetCode = 1 Then
            MsgBox("更改信息成功")
            Exit Sub

        End If

        MsgBox("更改信息失败")


    End Sub

End Class
