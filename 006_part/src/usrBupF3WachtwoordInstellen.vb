''' <summary>
''' Declares the control class without adding any members to it.
''' </summary>
Public Class usrBupF3WachtwoordInstellen

End Class
