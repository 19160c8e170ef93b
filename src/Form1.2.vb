Imports Microsoft.WindowsMobile.Gestures
Imports Microsoft.WindowsMobile.Status
Imports Microsoft.VisualBasic
Imports System.Drawing.Drawing2D

Partial Public Class Form1

    Inherits System.Windows.Forms.Form


End Class
