''' <summary>
''' Three named roles numbered from 1, so an unset value of 0 matches none of them.
''' </summary>
Friend Enum AppUserRole
    Registration = 1
    Doctor = 2
    Billing = 3
End Enum
