Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.io
Imports System.xml
Imports System.Windows.Forms
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

End Class
