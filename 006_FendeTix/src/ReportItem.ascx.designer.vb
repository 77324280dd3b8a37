Partial Public Class ReportItem
End Class
