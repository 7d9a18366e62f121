Imports System.Data.SQLite
Imports System.ComponentModel
Imports System.Drawing.Printing


Partial Public Class frmMAIN
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only an explicit Dispose releases components; the finalizer path passes False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the form itself is disposed even when releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Private WithEvents PrintDocument1 As Printing.PrintDocument = New Printing.PrintDocument

    Public RENZOKU_U As Boolean = False
    Public renp As Integer = 0

    Private fastOPEN As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
