Option Explicit On

Partial Public Class Form_MainForm
    Inherits System.Windows.Forms.Form

End Class
