''' <summary>
''' Register and flash addresses of the controller protocol. Register addresses are Modbus
''' holding-register numbers; the *_Addr flash areas are byte addresses for functions 9/10/11.
''' </summary>
Module Mod_ComProtocol
    Public Const RW_MultiReg As Byte = 3   '读多个寄存器
    Public Const RW_SingleReg As Byte = 6  '写单个寄存器

    Public Const JianKongAddr As UInt16 = 8000          '监控数据 266个寄存器
    Public Const CompanyJZAddr As UInt16 = 9000         '校准数据 57个寄存器
    Public Const Addr_HGM9300MPU_V78 As UInt16 = 9100
    Public Const addr_Monitor_E01 As UInt16 = 100
    Public Const Addr_JZE01 As UInt16 = 200
    Public Const AIN24_15_19_Addr As UInt16 = 10100

    ''' <summary>
    ''' Number of the 52 extended-alarm words (from register 436) kept in BitDataExp.
    ''' </summary>
    Public Const AlarmExpCount As Integer = 52

    Public Const HGM9500_Chinese_Addr As UInt32 = &H100000
    Public Const HGM9500_Other_Addr As UInt32 = &H140000
    Public Const HGM9500_mainotherString_Addr As UInt32 = &H180000
    Public Const WritePic_Addr As UInt32 = &H200000
    Public Const Chinese_Addr As UInt32 = &H10000
    Public Const Other_Addr As UInt32 = &H30000
    Public Const mainotherString_Addr As UInt32 = &H40000

    ''' <summary>
    ''' IndataConfig word indexes. The GSM site text starts at 219 (its length is word 218).
    ''' </summary>
    Public Enum HGM7200_Config_GSM
        Action20_GSMDes11_String = 219
    End Enum

    ''' <summary>
    ''' IndataConfig word indexes of the sensor labels; the first sensor label is at 320.
    ''' </summary>
    Public Enum HGM7200_Config_Sensor
        Sensor1_String = 320
    End Enum
End Module
