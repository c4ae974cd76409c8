Option Compare Binary
Option Explicit On
Option Strict On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IMessageFilter

    'The Main Form for the application.

End Class
