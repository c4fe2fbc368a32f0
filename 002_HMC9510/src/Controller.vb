''' <summary>
''' Base of the model classes. A bare Controller (Define.ConfigControl before SetCurrentControl, or
''' Check_MonitoringControl) has a name field only; every text list is Nothing. New() calls no
''' Overridable member, because the subclass tables are still Nothing while it runs.
''' </summary>
Public Class Controller
    ''' <summary>
    ''' Backing store for ConName. It stays Nothing until a constructor or caller assigns the
    ''' property, because the parameterless New sets nothing.
    ''' </summary>
    Private mConName As String

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The property is Overridable, so each subclass constructor below assigns through whichever
    ''' override the runtime type has. The base getter and setter pass the value through mConName
    ''' without checks, so Nothing or an empty string is kept as given.
    ''' </summary>
    Public Overridable Property ConName() As String
        Get
            Return mConName
        End Get
        Set(ByVal value As String)
            mConName = value
        End Set
    End Property

    ''' <summary>
    ''' Every list property in this class returns Nothing rather than an empty array. Code that
    ''' reads them from a base-only model must test for Nothing before using Length or indexing.
    ''' </summary>
    Public Overridable ReadOnly Property Input_C() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Input_TW() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Input_E() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Output_C() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Output_TW() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Output_E() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property ATSState_C() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property ATSState_TW() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property ATSState_E() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Pressure_C() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Pressure_TW() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Pressure_E() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Temperature_C() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Temperature_TW() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property Temperature_E() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property PLCAlarmStr_C() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property PLCAlarmStr_TW() As String()
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property PLCAlarmStr_E() As String()
        Get
            Return Nothing
        End Get
    End Property
End Class

''' <summary>
''' Models built only by SetCurrentControl for names this edition never selects (ReadInitValue
''' fixes HMC9510). They keep the name and the base lists.
''' </summary>
Public Class HGM94XX
    Inherits Controller
    ''' <summary>
    ''' Base New runs first and sets nothing. The name is then stored through ConName, and because
    ''' this class overrides no list property, each of them still returns Nothing.
    ''' </summary>
    Public Sub New(ByVal strName As String)
        ConName = strName
    End Sub
End Class

Public Class HGM96XX
    Inherits Controller
    Public Sub New(ByVal strName As String)
        ConName = strName
    End Sub
End Class

''' <summary>
''' As in HGM94XX and HGM96XX, strName is stored as passed, with no check for Nothing or empty text.
''' </summary>
Public Class HGM9560
    Inherits Controller
    Public Sub New(ByVal strName As String)
        ConName = strName
    End Sub
End Class

''' <summary>
''' Built the same way as the other models. The object differs from a named bare Controller only by
''' its runtime type.
''' </summary>
Public Class HGM9530_40
    Inherits Controller
    Public Sub New(ByVal strName As String)
        ConName = strName
    End Sub
End Class
