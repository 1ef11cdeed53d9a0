Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System

Partial Public Class DraOptCmd500
	Inherits System.Windows.Forms.UserControl
	Implements DraOptCmd500Method

End Class
