''' <summary>
''' Shows the county totals after the logbook is read and each contact is logged.
''' </summary>
Public Class frmSummary

End Class
