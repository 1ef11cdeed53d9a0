Option Explicit On

Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic

Imports System

Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports Microsoft.VisualBasic.FileIO
Imports System.Web.Script.Serialization
Imports System.Math

Partial Public Class DraOptCmd500
    Inherits System.Windows.Forms.UserControl
    Implements DraOptCmd500Method


End Class
