''' <summary>
''' Holds one Boolean flag, isLoadPicture, as a shared program-wide module field.
''' </summary>
Public Module ModDefine
    Public isLoadPicture As Boolean
End Module
