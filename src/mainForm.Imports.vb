Imports System.IO.Ports
Imports System.Math
Imports HidLibrary

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

#Region "Inherits System.Windows.Forms.Form"

#End Region

End Class
