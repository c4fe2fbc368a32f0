' Declares a controller subclass holding string-array tables for inputs, outputs, ATS states,
' pressure, temperature and PLC alarms, each in _C, _TW and _E variants; none is allocated here.
Partial Public Class HGM95XX
    Inherits Controller
#Region "Variable Define"
    Private _ConName As String
    Private _Input_C() As String
    Private _Input_TW() As String
    Private _Input_E() As String

    Private _Output_C() As String
    Private _Output_TW() As String
    Private _Output_E() As String

    Private _ATSState_C() As String
    Private _ATSState_TW() As String
    Private _ATSState_E() As String

    Private _Pressure_C() As String
    Private _Pressure_TW() As String
    Private _Pressure_E() As String

    Private _Temperature_C() As String
    Private _Temperature_TW() As String
    Private _Temperature_E() As String


    ''' <summary>
    ''' Unlike the other arrays, these alarm-string arrays are public, so code outside the class can
    ''' read or replace them directly.
    ''' </summary>
    Public _PLCAlarmStr_C() As String
    Public _PLCAlarmStr_TW() As String
    Public _PLCAlarmStr_E() As String

#End Region

   
End Class
