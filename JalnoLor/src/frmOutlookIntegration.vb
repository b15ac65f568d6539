Partial Friend Class frmOutlookIntegration

End Class
