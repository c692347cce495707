''' <summary>
''' Two modes numbered from 1, so the default value 0 names neither mode.
''' </summary>
Friend Enum frmMode
    AddRecord = 1
    ShowRecord = 2
End Enum
