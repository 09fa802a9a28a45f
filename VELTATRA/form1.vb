' Partial Windows Forms class that declares shared MySQL connection objects, text fields for mode
' labels, file paths, server and password values, and the working directory. The constructor
' builds the designer layout, and Dispose releases the designer component container before the
' base form.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Management
Imports System.Drawing.Printing
Imports NBioBSPCOMLib
Imports PrKBIOMAXnet
Imports DPAPI

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public dbCon_ext As New MySql.Data.MySqlClient.MySqlConnection
    ''' <summary>
    ''' With As New, each of the five names gets its own separate connection instance.
    ''' </summary>
    Public dbCon, dbCon2, dbCon3, dbCon4, dbCon5 As New MySql.Data.MySqlClient.MySqlConnection

    Public dbCon_local As New MySql.Data.MySqlClient.MySqlConnection

    Private tipo As String = "Fichaje", tipo2 As String = "Fichaje"
    Private FRUTA As String = "c:\infoVELTEVIK\PMR.DP", PASS As String = ""
    Private sRUTA As String = "c:\infoVELTEVIK\SMR.DP"

    Private serv As String = ""
    Public serv_local As String = "", pass_local As String = ""
    Private reg As String = "", aREG As String = ""
    Private SREG As String = ""
    Private MREG As String = ""

    Dim pprue As Integer = 0

    Public AppPath As String = System.IO.Directory.GetCurrentDirectory()

    ''' <summary>
    ''' InitializeComponent runs after the base constructor so designer controls exist before any
    ''' other code uses them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only on explicit disposal, and only if the designer created the
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
