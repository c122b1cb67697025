''' <summary>
''' The vendor's contact details, closed with OK.
''' </summary>
Public Class frmContact

End Class
