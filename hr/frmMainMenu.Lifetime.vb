' Builds and tears down the main menu form and declares its fields: picture background and
' mouse-over colours, and state for software-version checks and update and download threads.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Diagnostics
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System


Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的

    Private PicBgColor As System.Drawing.Color = System.Drawing.Color.White
    Private MouseMoveBgColor As System.Drawing.Color = System.Drawing.Color.Gainsboro

    Private UpdateThreadId As String = ""
    Private CanCheckSoftwareVer As Boolean = False
    Private CheckSoftwareVerDelayTime As Integer = 0
    Private ShowUpdateTime As Integer = 0
    Private softwareID As String = "hr_version001"
    ''' <summary>
    ''' Read once when the form is created, from the running application's product version.
    ''' </summary>
    Private versionID As String = System.Windows.Forms.Application.ProductVersion
    Private DownThreadId As String = ""
    Private GoDownThreadId As String = ""

    ''' <summary>
    ''' InitializeComponent creates the designer's controls, so it must run before they are used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, the call comes from the finalizer, so the managed
            ' components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
