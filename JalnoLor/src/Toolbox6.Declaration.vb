#Region " Imports "

Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Math
Imports System.ComponentModel
Imports Microsoft.Win32
Imports Microsoft.Ink
Imports System.Security.Cryptography

#End Region

Partial Friend Class Toolbox6
#Region " Designer code "

    Inherits System.Windows.Forms.Form

#End Region


End Class
