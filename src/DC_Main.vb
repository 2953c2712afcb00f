' Partial form class that builds its controls in the constructor, releases its component container
' on disposal, and holds list, column and sort state in fields.
Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DC_Main
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base form dispose even if releasing the components throws.
        Try
            ' Components are released only on explicit disposal, not when disposing is False.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer


#End Region

#Region "Variables"

    Public AllowListChkUpdate As Boolean = True
    ''' <summary>
    ''' Nothing until assigned, and no length is fixed here.
    ''' </summary>
    Public ColHidden As Boolean()
    Public ListCheckedCount As Integer = 0
    Private _isInitialized As Boolean = False
    Private _listItems As System.Collections.ArrayList
    Private _pathItems As System.Collections.ArrayList
    Private _sortColumn As Integer
#End Region

End Class
