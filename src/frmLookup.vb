''' <summary>
''' Its Label1 shows the state and county found, and Label6 the county status.
''' </summary>
Public Class frmLookup

End Class
