''' <summary>
''' Event log of the 9311/9321 controllers: Frm_Event with the 26 columns ReadEventlog_More fills.
''' </summary>
Public Class Frm_Event_More
End Class
