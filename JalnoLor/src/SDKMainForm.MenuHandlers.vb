#Region "Imports"
Option Strict Off
Option Explicit On 

Imports System
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Drawing
Imports Intel.Healthcare

#End Region

Partial Public Class SDKMainForm
	Inherits System.Windows.Forms.Form

#Region " Menu Handlers "

#End Region

End Class
