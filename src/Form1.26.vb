Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO.Compression
Imports System.Runtime.CompilerServices, System.Runtime.InteropServices


Partial Public Class Form1
    Inherits Form


End Class
