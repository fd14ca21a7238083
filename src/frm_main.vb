''' <summary>
''' Declares the main form class, with no members defined in this file.
''' </summary>
Public Class frm_main

End Class
