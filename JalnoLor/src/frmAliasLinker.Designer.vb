Friend Class frmAliasLinker
End Class
