' Holds program-wide state for a tool that talks to a controller over a serial port and edits its
' configuration: register arrays, a command-flag structure, font and picture buffers, display
' strings, and enum and constant tables. As a Module, every member is shared and reachable without
' qualification from any other code in the project, so arrays filled by one routine are the same
' ones later read by another, such as the GSM description routines that use IndataConfig. Arrays
' declared without bounds must be sized with ReDim or assigned before their first index, while
' fixed-size buffers are allocated at load. Flags such as ReadWriteFlag, ReadSyncFlag and the Cmd
' fields carry state between callers and are never reset here.
Imports System.IO.Ports

Module Define
    ''' <summary>
    ''' CurrentContr is declared without New, so it stays Nothing until some caller assigns it.
    ''' CurrentMonitorContr is constructed when the module first loads.
    ''' </summary>
    Public CurrentContr As NorleNix.Common
    Public CurrentMonitorContr As New NorleNix.Common

    ''' <summary>
    ''' These arrays have no bounds, so indexing one before ReDim or assignment throws
    ''' NullReferenceException. The GSM routines read IndataConfig(154) and write from index 218 up
    ''' to at least 237, so IndataConfig needs at least 238 elements before they run.
    ''' </summary>
    Public InitConfig() As UInt16
    Public IndataConfig() As UInt16
    Public ModConfig() As UInt16
    Public RealTimeData() As UInt16
    Public BitData() As UInt16         'BIT数据
    Public BitDataExp() As UInt16      'BIT扩展数据
    ''' <summary>
    ''' VB bounds are inclusive upper limits, so this holds 104 words, indexes 0 to 103.
    ''' </summary>
    Public RealTimeSync(103) As UInt16 '实时同步参数片段 20120611
    Public ReadSyncFlag As Boolean = False
    ''' <summary>
    ''' Eight words, indexes 0 to 7.
    ''' </summary>
    Public RealTimeData_AIN8(7) As UInt16 '实时AIN8传感器数据
    Public Curve_Type As Byte
    Public Curve_Caption As String
    Public Curve_CommBox As ComboBox

    Public ReadWriteFlag As Boolean

    ''' <summary>
    ''' A Dim list with one trailing As gives every listed name that type, so CRCL and CRCH are both
    ''' Byte.
    ''' </summary>
    Public CRCL, CRCH As Byte

    Public InData() As UInt16 'brd记录:
    'input(0-15) 330-345
    'output(16-13) 346-349
    'A051T_Input(0-12) 350-362
    'A051T_Output(0-11) 363-373
    Public ModAddr As Byte
    Public ModAddr1 As Byte
    ''' <summary>
    ''' The port object exists from load but is not opened here; its port name and settings must be
    ''' set and Open called before any read or write.
    ''' </summary>
    Public COM As New SerialPort

    ''' <summary>
    ''' 88 bytes, indexes 0 to 87.
    ''' </summary>
    Public LCD_Buffer(87) As Byte

    ''' <summary>
    ''' Both bounds are inclusive: Hzk is 1024 by 24, Ezk 246 by 12, Tzk 512 by 24 and Qzk 512 by 12
    ''' bytes, all zero at load.
    ''' </summary>
    Public Hzk(1023, 23), Ezk(245, 11), Tzk(511, 23), Qzk(511, 11) As Byte

    ''' <summary>
    ''' 272 by 60 bytes.
    ''' </summary>
    Public PicData(271, 59) As Byte

    Public OtherStrWord, OtherStrAsc, LabelStrWord, MenuString As String
    Public OtherStrWordUcode As String '比较Unicode码（Unicode里码由比较UcodeNum和Unicode两项组成）
    Public OtherStrAscUcode As String
    Public LabelStrWordUcode As String
    Public StrWordUcode As String 'WriteChars参数使用
    Public StrWord As String    '解析UCODE公用
    Public WorkNum As Byte = 0    'WriteChars使用
    Public DelayDisplayTime As Byte = 0    'WriteChars使用

    Public ReadWriteOneOnly As Boolean = False
    ''' <summary>
    ''' WithEvents lets the Handles clause below attach to fr; assigning a different Form to fr
    ''' moves the handler to that form.
    ''' </summary>
    Public WithEvents fr As New Form
    Public Sub fr_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fr.MouseEnter

    End Sub

    ''' <summary>
    ''' Byte-based values run 0 to 5 in declaration order, so the last member equals the count of
    ''' the five before it.
    ''' </summary>
    Public Enum Action As Byte
        报警停机
        跳闸停机
        不停机
        警告
        指示
        总数
    End Enum

    Public InputFlag As Boolean = True
    ''' <summary>
    ''' These counters start at 0, the Integer default.
    ''' </summary>
    Public ZK_Num_HZ, ZK_Num_OHZ, ZK_Num_OASC, ZK_Num_Label As Integer
    Public ZK_Info As _ZK_Info
    ''' <summary>
    ''' A Structure is a value type, so copying ZK_Info into a local gives an independent copy and
    ''' changes to it do not reach the shared field. Its strings start as Nothing, not empty.
    ''' </summary>
    Public Structure _ZK_Info
        Public NewZK_Num As Integer      ' 表示需要调整的字库总个数
        Public NewZk_MaxNum As Integer   ' 表示需要同时写入PIC并调整的字库总个数
        Public NewZK_Str As String       ' 打开   表示需要调整的所有字符，仅由国标码组成
        Public NewZK_Unicode As String   ' 打开   表示需要调整的UNICODE字符，仅由国标码组成
        Public FixZK_Num As Integer      ' 暂时没有用 表示需要指定 Num编号的字库是 New表示 Fix表示
        Public FixZk_Str As String       ' 暂时没有用 表示需要指定 Num编号的字库内容
        Public ReWriteZK As Boolean      ' 暂时没有用 表示不强制写入0-详细设置的所有外部字库(不写入处于PIC中的字库）
        Public LangString_WriteZk As Boolean ' 打开   表示需要写入0-71默认语言包字库，
        Public Restore_ZK As Boolean         '打开    表示需要删除0-71编号默认语言包字库
        Public Restore_BZZK As Boolean
    End Structure

    Public EventLog(,) As String
    Public GetName(), GetActionName(), GetValue() As String
    ''' <summary>
    ''' ComCmd is a value-type field, so a flag must be set on ComCmd itself. Setting it on a local
    ''' copy leaves the shared flags unchanged. Most members are Boolean, but RemoteControl and
    ''' RData are Byte and WriteJZData is UInt32, so they can hold more than on or off.
    ''' </summary>
    Public Structure Cmd
        Public RConfig As Boolean        '读出配置参数标识
        Public WConfig As Boolean        '写配置参数标识
        Public RemoteControl As Byte     '远程控制标识
        Public RData As Byte             '读出模拟量、开关量、控制输出等标识
        Public RModeConfig As Boolean    '读出控制器AIN参数配置标识
        Public RLCDDisPlay As Boolean    '读出当前LCD显示画面标识
        Public ClrEventLog As Boolean    '清除事件记录标识
        Public ReadEventLog As Boolean   '读事件记录标识
        Public ReadJZData As Boolean     '读校准参数标识
        Public WriteJZData As UInt32     '校准值标识
        Public WriteFlag As Boolean      '用于区分是单写还是多写String,以便调整延时时间
        Public WriteChars As Boolean     '写下载ZK文件标识
        Public WriteLangString As Boolean '写入语言包字库内容
        Public ReadUcode As Boolean
        Public WritePLC As Boolean
        Public ReadPLC As Boolean '读PLC
        Public ReadPLCDebugData As Boolean 'PLC间接调试时读实时值
        Public WritePicture As Boolean
    End Structure
    Public ComCmd As Cmd

    ''' <summary>
    ''' Both brushes are created once at load and shared by every caller.
    ''' </summary>
    Public LcdBackColor As New SolidBrush(Color.GreenYellow)
    Public LcdFontColor As New SolidBrush(Color.Black)
    Public JZSJData() As UInt16  '校准字库
    ''' <summary>
    ''' Unsized like the arrays above, and UInt32 rather than UInt16.
    ''' </summary>
    Public JZDataBuf() As UInt32 '校准数据临时存放处；按需求需转换成UINT32，对应两字节

    ''' <summary>
    ''' The constants ascend from 26 to 3336, mixing hex and decimal: &amp;H7D is 125, sitting
    ''' between 86 and &amp;H90 (144).
    ''' </summary>
    Public Const HGM7200_PY1 As Integer = &H1A
    Public Const HGM7200_PY2 As Integer = 39
    Public Const HGM7200_PY3 As Integer = 86
    Public Const HGM7200_PY4 As Integer = &H7D
    Public Const HGM7200_PY5 As Integer = &H90
    Public Const HGM7200_PY6 As Integer = &H98
    Public Const HGM7200_PY7 As Integer = 162
    Public Const HGM7200_PY8 As Integer = &H10D
    Public Const HGM7200_PY9 As Integer = &H11F
    Public Const HGM7200_PY10 As Integer = 514
    Public Const HGM7200_PY11 As Integer = &H2C5
    Public Const HGM7200_PY12 As Integer = &H37F
    Public Const HGM7200_PY13 As Integer = 905
    Public Const HGM7200_PY14 As Integer = 915
    Public Const HGM7200_PY15 As Integer = 925
    Public Const HGM7200_PY16 As Integer = 952
    Public Const HGM7200_PY17 As Integer = 967
    Public Const HGM7200_PY18 As Integer = &H3DF
    Public Const HGM7200_PY19 As Integer = &H447
    Public Const HGM7200_PY20 As Integer = &H44D
    Public Const HGM7200_PY21 As Integer = &H4A7
    Public Const HGM7200_PY22 As Integer = &H4C0
    Public Const HGM7200_PY23 As Integer = &H500
    Public Const HGM7200_PY24 As Integer = &H551
    Public Const HGM7200_PY25 As Integer = 1603
    Public Const HGM7200_PY26 As Integer = 1637
    Public Const HGM7200_PY27 As Integer = 2075
    Public Const HGM7200_PY28 As Integer = 2513
    Public Const HGM7200_PY29 As Integer = 2518
    Public Const HGM7200_PY30 As Integer = 2618
    Public Const HGM7200_PY31 As Integer = &HBA2
    Public Const HGM7200_PY32 As Integer = 3324
    Public Const HGM7200_PY33 As Integer = 3336
    ''' <summary>
    ''' PY_SUM aliases the last constant, 3336, so it must be repointed if a constant is added after
    ''' HGM7200_PY33.
    ''' </summary>
    Public Const PY_SUM As Integer = HGM7200_PY33

    ''' <summary>
    ''' Seven labels; InitValue(6) also has seven slots, so the two line up by index.
    ''' </summary>
    Public InitStr() As String = {"模块", "语言", "端口", "技术员1", "技术员2", "工程师", "Update"} '在连接端口时初始化picselect
    Public InitValue(6) As String
    Public PortShowSelectItemStr As String = "" '判断当前端口选择是否改变

    ''' <summary>
    ''' A 2 by 2 table, indexes 0 to 1 on each side.
    ''' </summary>
    Public OperatePW(1, 1) As String

    Public OperatePower As Byte

    Public CloseForm As String
    Public USB_Com As Boolean

    Public KeyName As String

    ''' <summary>
    ''' Both start at 1 rather than the Byte default of 0.
    ''' </summary>
    Public RemoteContorlFlag As Byte = 1
    Public CancelFlag As Byte = 1

    Public ContorlType As UInt16

    Public SpeedFlag As Boolean = True '用于计算是小于3000还是大于3000

    Public ActionType() As String  '第四个值是G9108S专有的(所有下拉选项值)

    Public ControlTypeFlag As Boolean = False

    Public SensorIndex As Byte '用于标识传感器设置时的传感器序号
    Public InputIndex As Byte '用于标识开入设置时的开入序号

    Public ByteNum As String = "" 'DebugShow

    Public Wi As Short = 0   '用于英文内码与字库不统一时读ZK做缓存文件用
    Public Si As Short = 0   '字符串主键+辅键
    Public Oi As Short = 0   '其它英文字符串主键+辅键
    Public Qi As Short = 0   '标签串主键+辅键

    Public ReturnFlag As Boolean = False '打开是一次性的，操作一次后返回False

    '语言包界面相关变量设置
    Public LanguageNameStr As String '返回语言选择
    Public LanguagePath As String '语言包的存储路径

    Public WriteChinese As Boolean '用于控制是否画汉字
    Public WriteOther As Boolean   '用于控制是否画其它字符串

    Public ConfigIndex As Byte

    ''' <summary>
    ''' The values are 0, 1 and 2 in declaration order.
    ''' </summary>
    Public Enum Language
        简体中文
        英文
        繁体中文
    End Enum

    ''' <summary>
    ''' Inside a Structure, Dim members are Public, so every field here can be read and written from
    ''' outside. All start as Nothing.
    ''' </summary>
    Public Structure _Config_string
        Dim 传感器1字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 传感器2字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 传感器3字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 传感器4字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 传感器5字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口1显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口2显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口3显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口4显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口5显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口6显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口7显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口8显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口9显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口10显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口11显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口12显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 开关量输入口13显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 维护1报警显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 维护2报警显示字符串 As String '传感器名字确定一个汉字最多19个字符

        Dim 维护3报警显示字符串 As String '传感器名字确定一个汉字最多19个字符

        Dim 扩展输入口1显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口2显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口3显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口4显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口5显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口6显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口7显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口8显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口9显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口10显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口11显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口12显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口13显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口14显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展输入口15显示字符串 As String '传感器名字确定一个汉字最多19个字符

        Dim 扩展输入口16显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 扩展AIN24模块1可编程传感器15显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器16显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器17显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器18显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器19显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器20显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器21显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器22显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器23显示字符串 As String
        Dim 扩展AIN24模块1可编程传感器24显示字符串 As String

        Dim 扩展AIN24模块2可编程传感器15显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器16显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器17显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器18显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器19显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器20显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器21显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器22显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器23显示字符串 As String
        Dim 扩展AIN24模块2可编程传感器24显示字符串 As String


        Dim 函数1显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数2显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数3显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数4显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数5显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数6显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数7显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数8显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数9显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数10显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数11显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数12显示字符串 As String '传感器名字确定一个汉字最多19个字符

        Dim 函数13显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数14显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数15显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数16显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数17显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数18显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数19显示字符串 As String '传感器名字确定一个汉字最多19个字符
        Dim 函数20显示字符串 As String '传感器名字确定一个汉字最多19个字符

        Dim GSM站点信息 As String

        Dim 扩展AIN8模块可编程传感器1显示字符串 As String
        Dim 扩展AIN8模块可编程传感器2显示字符串 As String
        Dim 扩展AIN8模块可编程传感器3显示字符串 As String
        Dim 扩展AIN8模块可编程传感器4显示字符串 As String
        Dim 扩展AIN8模块可编程传感器5显示字符串 As String
        Dim 扩展AIN8模块可编程传感器6显示字符串 As String
        Dim 扩展AIN8模块可编程传感器7显示字符串 As String
        Dim 扩展AIN8模块可编程传感器8显示字符串 As String

        '扩展AIN8_8路插件
        Dim EXP_AIN8_Normal_1 As String
        Dim EXP_AIN8_Normal_2 As String
        Dim EXP_AIN8_Normal_3 As String
        Dim EXP_AIN8_Normal_4 As String
        Dim EXP_AIN8_Normal_5 As String
        Dim EXP_AIN8_Normal_6 As String
        Dim EXP_AIN8_Normal_7 As String
        Dim EXP_AIN8_Normal_8 As String


    End Structure
    ''' <summary>
    ''' Config_string is a value-type field, so a copy taken into a local does not write back.
    ''' </summary>
    Public Config_string As _Config_string

    Public WStrWordUcodeFlag As Boolean
    Public IfWriteConfig As Boolean = False

    Public WriteSync As Boolean = False '用于与模块同步数据帧的标识ReadJZData 20120709

    Public WriteFlashZK_OK As Boolean

    ''' <summary>
    ''' ConfigControl is constructed at load, while MonitoringControl stays Nothing until assigned.
    ''' </summary>
    Public ConfigControl As New Controller

    Public MonitoringControl As Controller

#Region "英文状态码读取. 2012.06.26"
    Public NowWriteZK As Boolean = False
#End Region

#Region "软件在线更新"
    Public Click_OnLineUpdate As Boolean = False
#End Region

#Region "枚举柔性可编程传感器序号"

    ''' <summary>
    ''' Values run 0 to 19 in the same order as the twenty AIN24 string fields of _Config_string, so
    ''' the last member equals 20.
    ''' </summary>
    Public Enum FlexibleSensor_Num
        扩展AIN24模块1可编程传感器15
        扩展AIN24模块1可编程传感器16
        扩展AIN24模块1可编程传感器17
        扩展AIN24模块1可编程传感器18
        扩展AIN24模块1可编程传感器19
        扩展AIN24模块1可编程传感器20
        扩展AIN24模块1可编程传感器21
        扩展AIN24模块1可编程传感器22
        扩展AIN24模块1可编程传感器23
        扩展AIN24模块1可编程传感器24
        扩展AIN24模块2可编程传感器15
        扩展AIN24模块2可编程传感器16
        扩展AIN24模块2可编程传感器17
        扩展AIN24模块2可编程传感器18
        扩展AIN24模块2可编程传感器19
        扩展AIN24模块2可编程传感器20
        扩展AIN24模块2可编程传感器21
        扩展AIN24模块2可编程传感器22
        扩展AIN24模块2可编程传感器23
        扩展AIN24模块2可编程传感器24
        总数

    End Enum

#End Region

    Public FlexSensor As FlexibleSensor_Num


#Region "枚举柔性可编程传感器序号"

    ''' <summary>
    ''' Values run 0 to 7, so the last member equals 8, the same count as the slots of
    ''' RealTimeData_AIN8.
    ''' </summary>
    Public Enum FlexibleSensor_Num8
        扩展AIN8模块可编程传感器1
        扩展AIN8模块可编程传感器2
        扩展AIN8模块可编程传感器3
        扩展AIN8模块可编程传感器4
        扩展AIN8模块可编程传感器5
        扩展AIN8模块可编程传感器6
        扩展AIN8模块可编程传感器7
        扩展AIN8模块可编程传感器8
        总数

    End Enum

#End Region

    Public FlexSensor8 As FlexibleSensor_Num8


    '标识是否在读AIN24模块(MODE_Config两个寄存器)
    Public ReadAIN24Flag As Boolean = False
    ''' <summary>
    ''' Like ReadAIN24Flag, this starts False and is only a shared marker; nothing here sets it.
    ''' </summary>
    Public ReadAIN8Flag As Boolean = False
    'AIN24结构体  9-276暂存
    Public AIN24_RValue(26) As UInt32
    ''' <summary>
    ''' AIN24_RValue holds 27 UInt32 values and AIN24_RXishu 31. E01_RValue holds 9 UInt16 values
    ''' and E01_RXishu 6.
    ''' </summary>
    Public AIN24_RXishu(30) As UInt32
    Public E01_RValue(8) As UInt16
    Public E01_RXishu(5) As UInt16

    Public FirstConnect As Boolean = False

    Public isLoadPicture As Boolean


    '标记当前显示的模块及其版本
    Public CurrentMonitorModuleName As String
    Public CurrentMonitorModuleVer As String

    '标识是否为软件功能码错误
    Public ErrorFunNumFlag As Boolean = False

    ''AIN24暂存系数
    Public AIN24_15_19(9) As UInt16

    Public OtherContr As Boolean   'other

End Module
