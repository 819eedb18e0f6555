Imports CMAoD_CLSE.Logs
Imports CMAoD_CLSE.MAC32
Imports System.Management
Imports CMAoD_CLSE


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
End Class
