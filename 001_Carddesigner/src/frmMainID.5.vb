Imports System.Drawing.Printing

Partial Public Class frmMainID
    Inherits System.Windows.Forms.Form

End Class
