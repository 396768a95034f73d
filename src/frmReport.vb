''' <summary>A window that shows one report in its docked rptViewer.</summary>
Public Class frmReport
End Class
