''' <summary>
''' Declares the public class with an empty body, so this declaration adds no members or behavior.
''' </summary>
Public Class frmSalesForce

End Class
