' Holds fields for a Controller subclass: string arrays in three parallel variants (_C, _TW, _E)
' per display area, public alarm arrays, and printing state shared by all instances.
Partial Public Class HGM93XXMPU
    Inherits Controller

    Private _ConName As String
    '**************************************************************
    '****ÕâÀïÐèÒªÖØÐÂÇå¿ÕËùÓÐÏÔʾÖØÐÂÀ´£¬·ÀÖ¹ÒòΪÃû×ÖÈ¡·¾¶²»ÏàͬµÄ¶ø·ºµñ****
    '***************************************************************
    Private _Input_C() As String '¿ª¹ØÁ¿ÊäÈëÇø
    ''' <summary>
    ''' Every array here is declared without bounds, so each stays Nothing until assigned.
    ''' </summary>
    Private _Input_TW() As String '¿ª¹ØÁ¿ÊäÈëÇø
    Private _Input_E() As String '¿ª¹ØÁ¿ÊäÈëÇø

    Private _Output_C() As String '¿ª¹ØÁ¿Êä³öÇø
    Private _Output_TW() As String '¿ª¹ØÁ¿Êä³öÇø
    Private _Output_E() As String '¿ª¹ØÁ¿Êä³öÇø

    Private _ATSState_C() As String 'ATS״̬×ÖÌåÇø
    Private _ATSState_TW() As String 'ATS״̬×ÖÌåÇø
    Private _ATSState_E() As String 'ATS״̬×ÖÌåÇø

    Private _Pressure_C() As String 'ÏÔʾѹÁ¦×ÖÌåÇø
    Private _Pressure_TW() As String 'ÏÔʾѹÁ¦×ÖÌåÇø
    Private _Pressure_E() As String 'ÏÔʾѹÁ¦×ÖÌåÇø

    Private _Temperature_C() As String 'ÏÔʾαȺÍζÈ×ÖÌåÇø
    Private _Temperature_TW() As String 'ÏÔʾαȺÍζÈ×ÖÌåÇø
    Private _Temperature_E() As String 'ÏÔʾαȺÍζÈ×ÖÌåÇø

    ''' <summary>
    ''' Unlike the other arrays, these are Public, so outside code can read or replace them.
    ''' </summary>
    Public _PLCAlarmStr_C() As String
    Public _PLCAlarmStr_TW() As String
    Public _PLCAlarmStr_E() As String

    ''' <summary>
    ''' Created once at type initialization and shared by every instance, like the three fields
    ''' below.
    ''' </summary>
    Private Shared PrintPreviewDialog1 As New PrintPreviewDialog
    Private Shared printFont As Font
    Private Shared streamToPrint As System.IO.StreamReader
    Private Shared PageNum As Integer

End Class
