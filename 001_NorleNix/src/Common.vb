' Holds program-wide state that forms share through Shared fields. This covers the active link
' type with its serial, Modbus TCP or cloud client, a parallel set of "Show" link fields, command
' flags, picture buffers and UI handles that other code assigns. Controller model names are string
' constants in ContrType. Common also serves as a base class whose Overridable tree, cycle and
' file methods do nothing until a subclass overrides them. Calc_CRC and ShiftR update a CRC-16
' kept in the shared CRCH and CRCL bytes, and LanguageHelper switches the thread culture and
' reapplies localized resources to a form's controls and tool strip items.
Imports System.Xml
Imports Newtonsoft.Json
Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices

Public Class Common

    ''' <summary>
    ''' Values run 0 to 4 in declaration order, matching the trailing comments; the constructor
    ''' compares the Byte ComStyle against Cloud (4).
    ''' </summary>
    Public Enum _ComType
        None '0
        COM  '1
        USB  '2
        TCP_IP  '3
        Cloud   '4
        ''' <summary>
        ''' Each alias is assigned an earlier member, so both names hold the same number; for
        ''' example, Com_IP and TCP_IP are both 3 and compare equal.
        ''' </summary>
        NoCom = None : Com_COM = COM : Com_USB = USB : Com_IP = TCP_IP : Com_CLOUD = Cloud
    End Enum

    ''' <summary>
    ''' Members take 0 to 8 in declaration order, and the last one (8) is the starting value of the
    ''' shared AlarmType field below.
    ''' </summary>
    Public Enum _AlarmType
        报警停机
        跳闸停机
        跳闸不停机
        警告
        指示
        公共安全跳闸停机报警 '5 
        公共安全跳闸报警 '6
        公共闭锁报警 '7
        无报警  '8
    End Enum

    ''' <summary>
    ''' Constants belong to the type itself, so these model strings are read without creating a
    ''' ContrType value.
    ''' </summary>
    Public Structure ContrType
        Public Const HGM9500N_Str As String = "HGM9500N"
        Public Const HGM9510N_Str As String = "HGM9510N"
        Public Const HGM9520N_Str As String = "HGM9520N"

        Public Const HGM9500N_CHP_Str As String = "HGM9500N-CHP" '中文版点联机号
        Public Const HGM9510N_CHP_Str As String = "HGM9510N-CHP" '中文版点联机号
        Public Const HGM9520N_CHP_Str As String = "HGM9520N-CHP" '中文版点联机号


        Public Const HGM9400N_Str As String = "HGM9400N"
        Public Const HGM9410N_Str As String = "HGM9410N/LT"
        Public Const HGM9420N_Str As String = "HGM9420N/LT"

        ''' <summary>
        ''' The display string has a suffix after a slash, while the ReadStr form keeps only the
        ''' part before it; HGM1791 below follows the same pattern.
        ''' </summary>
        Public Const HGM9530N_Str As String = "HGM9530N/HMB9700"
        Public Const HGM9530N_ReadStr As String = "HGM9530N"

        Public Const HPC9800_Str As String = "HPC9800"


        ''' <summary>
        ''' Visual Basic requires a structure to declare at least one instance field, and constants
        ''' do not count, so this field is what makes the structure valid.
        ''' </summary>
        Dim InitType As String

        Public Const HGM7100N_Str As String = "HGM7100"
        Public Const HGM7110N_Str As String = "HGM7110N"
        Public Const HGM7120N_Str As String = "HGM7120N"

        Public Const HGM6100N As String = "HGM6100N"
        Public Const HGM6100CAN As String = "HGM6100CAN"

        Public Const HGM6110NNCCAN_Str As String = "HGM6110N/NC/CAN"
        Public Const HGM6120NNCCAN_Str As String = "HGM6120N/NC/CAN"


        Public Const HGM6110N_Str As String = "HGM6110N/NC"
        Public Const HGM6120N_Str As String = "HGM6120N/NC"

        Public Const HGM6110CAN_Str As String = "HGM6110CAN"
        Public Const HGM6120CAN_Str As String = "HGM6120CAN"

        Public Const HGM6100LT_Str As String = "HGM6100LT"
        Public Const HGM6110LT_Str As String = "HGM6110LT"
        Public Const HGM6120LT_Str As String = "HGM6120LT"

        Public Const HGM6100Z_Str As String = "HGM6100Z"
        Public Const HGM6110Z_Str As String = "HGM6110Z"
        Public Const HGM6120Z_Str As String = "HGM6120Z"

        Public Const HGM6100N_4G_Str As String = "HGM6100N-4G"
        Public Const HGM6110N_4G_Str As String = "HGM6110N/CAN-4G"
        Public Const HGM6120N_4G_Str As String = "HGM6120N/CAN-4G"

        Public Const HGM400N_Str As String = "HGM400N"
        Public Const HGM410N_Str As String = "HGM410N"
        Public Const HGM420N_Str As String = "HGM420N"

        Public Const HGM1790N_Str As String = "HGM1790N" '1790N
        Public Const HGM1790CAN_Str As String = "HGM1790CAN" '1790CAN

        Public Const HGM4000N_Str As String = "HGM4000N"
        Public Const HGM4010N_Str As String = "HGM4010N/NC/CAN"
        Public Const HGM4020N_Str As String = "HGM4020N/NC/CAN"

        Public Const HGM4010N_Str1 As String = "HGM4010N"
        Public Const HGM4020N_Str1 As String = "HGM4020N"


        Public Const HGM4010N_DC_Str As String = "HGM4010N-DC"


        Public Const HGM4100LT_Str As String = "HGM4100LT"
        Public Const HGM4110LT_Str As String = "HGM4100LT"
        Public Const HGM4120LT_Str As String = "HGM4120LT"

        Public Const HGM4100Z_Str As String = "HGM4100Z"
        Public Const HGM4110Z_Str As String = "HGM4100Z"
        Public Const HGM4120Z_Str As String = "HGM4120Z"

        Public Const HGM7200N_Str As String = "HGM7200"

        Public Const HGM7220S_Str As String = "HGM7220S"
        Public Const HGM7220N_Str As String = "HGM7220N"
        Public Const HES7120_PV_Str As String = "HES7120-PV"

        Public Const HES9510_Str As String = "HES9510"
        Public Const HGMS61_Str As String = "HGMS61"
        Public Const HGMS61M_Str As String = "HGMS61"
        Public Const HGMS61D_Str As String = "HGMS61"
        Public Const HGMS61M_Str1 As String = "HGMS61M"
        Public Const HGMS61D_Str1 As String = "HGMS61D"
        Public Const EP4300_Str As String = "EP4300"
        Public Const HES9570_Str As String = "HES9570"
        Public Const HMU8_9570_Str As String = "HMU8-9570"

        Public Const HGMS62_Str As String = "HGMS62"
        Public Const HGMS62M_Str As String = "HGMS62"
        Public Const HGMS62D_Str As String = "HGMS62"

        Public Const HGM9700_Str As String = "HGM9700"

        Public Const HGM8510_Str As String = "HGM8510-M"
        Public Const HGM8510Show_Str As String = "HGM8510-D"
        Public Const HGM8510_Title_Str As String = "HGM8510"

        Public Const HGM1791_Str As String = "HGM1791/HGM1791CAN"
        Public Const HGM1791Read_Str As String = "HGM1791"

        Public Const PCC95_Str As String = "PCC95"


    End Structure

    ''' <summary>
    ''' Most fields are Boolean flags, one per operation name, but RemoteControl and RData are Byte
    ''' and WriteJZData is UInt32; the layout attribute keeps the fields in declaration order when
    ''' the structure is marshaled.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)> Public Structure Cmd
        Public RConfig As Boolean
          Public WConfig As Boolean
        Public RemoteControl As Byte
          Public RData As Byte
        Public RModeConfig As Boolean
        Public RLCDDisPlay As Boolean
        Public ClrEventLog As Boolean
        Public ReadEventLog As Boolean
        Public ReadJZData As Boolean
        Public WriteJZData As UInt32
        Public ReadMonitorData As Boolean
        Public ReadSyncConfig As Boolean
        Public WritePicture As Boolean
        Public ReadExpJZData As Boolean
        Public WriteZiKuFlag As Boolean
        Public WriteFlag As Boolean
        Public WriteChars As Boolean
        Public WriteLangString As Boolean '7100
        Public ReadUnicode As Boolean '读取
        Public ReadMoreEventLog_Big As Boolean
        Public ReadMoreEventLog_Small As Boolean
        Public ClrMoreEventLog As Boolean
        Public ReadPLCDebugData As Boolean '6100读取PLC程序调试数据
        Public WritePLC As Boolean '6100 写PLC程序 501个字
        Public ReadPLC As Boolean '6100 读PLC程序
        Public WriteMAC As Boolean '6100 写MAC
        Public HGMS61OldV As Boolean
        ''' <summary>
        ''' A Shared field is not part of any Cmd value or its marshaled layout; the program has one
        ''' copy, starting at the HGM6100N model string.
        ''' </summary>
        Public Shared Choose61 As String = ContrType.HGM6100N
    End Structure

    Public Enum _Language
        简体中文
        英文
        繁体中文
    End Enum

    Public Enum CurveType
        温度
        压力
        液位
        其他
    End Enum

    ''' <summary>
    ''' The XmlNode fields are references, so edits made through them change the loaded XML document
    ''' itself.
    ''' </summary>
    Public Structure CurveInfo
        Public CurveTypeNode As XmlNode
        Public CurveNode As XmlNode
        Public CurveNameNode As XmlNode
        Public CurvePointNode As XmlNode
        Public CurveType As CurveType
        Public PointXY() As Point
    End Structure

    Public Shared TCPClient As ModbusTCP

    Public Shared Language As _Language = _Language.简体中文
    Public Shared fr As New Form

    Public Shared TCPCloudClient As TCPClient
    Public Shared Frm_MDI As Form ''窗体指针
    Public Shared TopLable As Label '----当前窗口指针
    Public Shared CancelFlag As Boolean = False
    Public Shared CommOk As Boolean = False
    ''''''进度条颜色加粗-----
    Public Shared ProgressBar As System.Windows.Forms.ToolStripProgressBar
    Public Shared ProgressBarFont As System.Windows.Forms.ToolStripProgressBar
    '----进度条百分比文本----

    Public Shared ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Public Shared MainMenu As System.Windows.Forms.MenuStrip    '菜单
    Public Shared MainTool As System.Windows.Forms.ToolStrip   '工具栏

    Public Shared BtnCancel As System.Windows.Forms.ToolStripSplitButton ''停止按钮

    ''' <summary>
    ''' Assigning Nothing to a Byte gives its default value, so the address starts at 0.
    ''' </summary>
    Public Shared ModAddr As Byte = Nothing
    Public Const picWidth As Integer = 132
    Public Const picHeight As Integer = 64

    Public Const picWidth95 As Integer = 240
    Public Const picHeight95 As Integer = 128

    ''' <summary>
    ''' Upper bounds are inclusive, so this array is 8 byte rows by 132 columns; 8 rows times 8 bits
    ''' gives the 64 pixel rows of picHeight, and 132 matches picWidth.
    ''' </summary>
    Public Shared PicData(7, 131) As Byte
    ''' <summary>
    ''' Likewise this is 16 byte rows by 240 columns, and 16 times 8 gives the 128 rows of
    ''' picHeight95.
    ''' </summary>
    Public Shared PicData95(15, 239) As Byte
    Public Shared warnFrm As Form
    Public Shared warnFrm95 As Form
    Public Shared userPagePic As Bitmap = Nothing
    Public Shared warnFrmShow As Boolean = False

    Public Shared FrmSelectCurve As Form
    Public Shared selectCurve As CurveInfo
    Public Shared PicofConfig As Boolean = False

    Public Shared MainIP As String = ""

    Public Shared ComCmd As Cmd
    Public Shared ComStyle As Byte

    Public Shared Tmr_Rxd_Flag As Boolean

    Public Shared Com_Hold As Boolean = False
    Public Shared COM As IO.Ports.SerialPort 'USB

    ''' <summary>
    ''' CRCH and CRCL form the working CRC register and keep their values between Calc_CRC calls, so
    ''' a caller seeds both bytes before a frame's first byte and reads them after its last.
    ''' </summary>
    Public Shared CRCL As Byte
    Public Shared CRCH As Byte
    Public Shared USB_Com As Boolean

    Public Shared ReadRunDataFlag As Boolean = False  '''是否正在读实时运行数据
    Public Shared YzCode As Byte
    Public Shared InData() As UInt16
    Public Shared TCPYzCode As Byte

    Public Shared AlarmType As _AlarmType = _AlarmType.无报警

    ''' <summary>
    ''' These error flags start True, so the state reads as failed until other code clears them.
    ''' </summary>
    Public Shared Com_Err As Boolean = True
    Public Shared Com_Refresh As Boolean = False
    Public Shared ComData_Err As Boolean = True


    ''''''''连机状态-------------------------------------''''

    Public Shared ComStyleShow As _ComType
    ''' <summary>
    ''' Unlike COM above, this port object is created at type initialization, so it is not Nothing
    ''' before first use unless it is reassigned.
    ''' </summary>
    Public Shared COMShow As IO.Ports.SerialPort = New IO.Ports.SerialPort 'USB
    Public Shared TCPClientShow As ModbusTCP

    Public Shared Com_ErrShow As Boolean = True
    Public Shared ComDataShow_Err As Boolean = True
    Public Shared InDataShow() As UInt16
    Public Shared RealTimeByteData() As Byte

    Public Shared ModAddrShow As Byte
    Public Shared ShowIP As String = ""

    Public Shared CurrentDiffName As String
    Public Shared ContrConfigName As String
    ''' <summary>
    ''' ContrMonitorName and ContrVer are instance fields, so each Common object has its own copy,
    ''' unlike the Shared fields around them.
    ''' </summary>
    Public ContrMonitorName As String

    Public ContrVer As String

    Public Shared ReadContrName As Boolean = False


    ''' <summary>
    ''' Each new object clears the shared user page picture and the picture-loaded flag, so picture
    ''' state is not carried into the new object. The cloud read flag is reset only when the shared
    ''' ComStyle equals Cloud (4).
    ''' </summary>
    Public Sub New()
        If (Common.ComStyle = _ComType.Cloud) Then
            Mod_HTTP.ReadConfig_OK_Flag = False
        End If
        userPagePic = Nothing
        ModDefine.isLoadPicture = False
    End Sub

    ''' <summary>
    ''' Empty hook for subclasses; the base class does nothing with the tree or its events.
    ''' </summary>
    Public Overridable Sub LoadTree(ByRef TV As TreeView)
    End Sub

    Public Overridable Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
    End Sub

    Public Overridable Sub Main_Cycle()

    End Sub

    ''' <summary>
    ''' A Visual Basic function without a Return yields its type's default value, so the base
    ''' SaveFile, LoadFile and ConvertConfigFile all return False unless overridden.
    ''' </summary>
    Public Overridable Function SaveFile(ByVal FileName As String) As Boolean

    End Function

    Public Overridable Function LoadFile(ByVal FileName As String) As Boolean

    End Function

    Public Overridable Function ConvertConfigFile(ByVal Filename As String, ByVal tempStr As String) As Boolean

    End Function

    Public Shared MainConnContrType As String = ""
    Public Shared ShowConnContrType As String = ""

    ''' <summary>
    ''' The MDI parent is translated first, then each open child. SetLanguage catches its own
    ''' exceptions and returns False, and that result is ignored here, so this Catch only sees
    ''' errors raised while walking the children.
    ''' </summary>
    Public Sub changeLanguage(ByVal languageName As String, ByVal frm As System.Windows.Forms.Form)
        Try
            LanguageHelper.SetLanguage(languageName, frm)
            For Each cFrm As Form In frm.MdiChildren
                LanguageHelper.SetLanguage(languageName, cFrm)
            Next
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Feeds one byte into the CRC. The byte is XORed into the low byte; then, for each of eight
    ''' bits, the 16-bit value is shifted right and, if the bit shifted out was 1, XORed with
    ''' &amp;HA001 (&amp;HA0 into the high byte, &amp;H01 into the low). This is the reflected
    ''' CRC-16 used by Modbus RTU.
    ''' </summary>
    Public Shared Sub Calc_CRC(ByVal Va As Byte)
        Dim iCount As Integer

        CRCL = CRCL Xor Va
        For iCount = 0 To 7
            ' The bit must be tested before ShiftR runs, because that bit decides the XOR; testing
            ' afterwards would check the next bit instead.
            If (CRCL And &H1) = &H1 Then
                ShiftR(CRCH, CRCL)
                CRCH = CRCH Xor &HA0
                CRCL = CRCL Xor &H1
            Else
                ShiftR(CRCH, CRCL)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shifts the 16-bit value VH:VL right by one and carries bit 0 of VH into bit 7 of VL.
    ''' Example: VH=&amp;H03 and VL=&amp;H04 give VL=&amp;H02, then &amp;H82, and VH=&amp;H01, so
    ''' &amp;H0304 becomes &amp;H0182.
    ''' </summary>
    Public Shared Sub ShiftR(ByRef VH As Byte, ByRef VL As Byte)
        ' VL shifts first, and VH's bit 0 is read before VH itself shifts; reversing these steps
        ' would lose the carried bit.
        VL = VL \ 2
        If (VH And &H1) = &H1 Then
            VL = VL Or &H80
        End If
        VH = VH \ 2
    End Sub

    ''' <summary>
    ''' Waits ms milliseconds without freezing the window. One millisecond is 10000 ticks, so
    ''' ms=500 waits until 5,000,000 ticks have passed. With ms of zero or less it returns after
    ''' one pass.
    ''' </summary>
    Public Shared Sub DelayTime(ByVal ms As Int64)
        Dim StartTime As DateTime = DateTime.Now
        Dim timenow As DateTime
        Do
            ' DoEvents processes pending window messages, so click handlers and timers can run
            ' re-entrantly during the wait.
            Application.DoEvents()
            timenow = DateTime.Now
        Loop Until timenow.Ticks - StartTime.Ticks >= ms * 10000
    End Sub

    ''' <summary>
    ''' Starts iGMP6.exe from the application's own folder if the file exists; a missing file does
    ''' nothing, and a failure to start is ignored.
    ''' </summary>
    Public Shared Sub OpeniGMP6()
        Try
            Dim path As String
            path = Application.StartupPath() & "\" & "iGMP6.exe"
            If My.Computer.FileSystem.FileExists(path) Then
                System.Diagnostics.Process.Start(path)
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class


Public Class LanguageHelper
    ''' <summary>
    ''' Both the UI culture and the formatting culture are set on the calling thread before the
    ''' resource manager is built, because ApplyResources without a culture argument uses the
    ''' current UI culture. An unknown culture name or any resource error returns False instead of
    ''' throwing, and the thread culture may already have changed by then.
    ''' </summary>
    Public Shared Function SetLanguage(ByVal languageName As String, ByVal frm As Form) As Boolean
        Try
            System.Threading.Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo(languageName)
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(frm.GetType())
            ' "$this" is the key prefix that the Windows Forms designer uses for the form's own
            ' properties, such as its caption and size.
            resources.ApplyResources(frm, "$this")
            ApplyResouce(frm, resources)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Walks the control tree depth first and applies resources keyed by each control's Name; a
    ''' control with no matching entries keeps its current values.
    ''' </summary>
    Private Shared Sub ApplyResouce(ByVal control As Control, ByVal res As System.ComponentModel.ComponentResourceManager)

        For Each ctl As Control In control.Controls
            res.ApplyResources(ctl, ctl.Name)
            ApplyResouce(ctl, res)
            ' Tool strip items are not in Controls, so strips and their subclasses, such as
            ' MenuStrip and StatusStrip, need a separate pass. The cast makes overload resolution
            ' pick the ToolStrip version instead of this one.
            If (ctl.GetType() Is GetType(ToolStrip) Or ctl.GetType().IsSubclassOf(GetType(ToolStrip))) Then
                ApplyResouce(CType(ctl, ToolStrip), res)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies resources to each top-level item of the strip; nested menus are reached through the
    ''' item overload.
    ''' </summary>
    Private Shared Sub ApplyResouce(ByVal toolstrip As ToolStrip, ByVal resources As System.ComponentModel.ComponentResourceManager)
        Dim item As ToolStripItem
        If toolstrip.Items.Count > 0 Then
            For Each item In toolstrip.Items
                ApplyResouce(item, resources)
            Next
        End If
    End Sub

    Private Shared Sub ApplyResouce(ByVal item As ToolStripItem, ByVal resources As System.ComponentModel.ComponentResourceManager)
        Dim menu As ToolStripDropDownItem
        Dim subItem As ToolStripItem
        resources.ApplyResources(item, item.Name)
        ' Menu items, drop-down buttons and split buttons derive from ToolStripDropDownItem, so
        ' their nested DropDownItems are translated recursively to any depth.
        If item.GetType().IsSubclassOf(GetType(ToolStripDropDownItem)) Then
            menu = CType(item, ToolStripDropDownItem)
            If menu.DropDownItems.Count > 0 Then
                For Each subItem In menu.DropDownItems
                    ApplyResouce(subItem, resources)
                Next
            End If
        End If
    End Sub


End Class
