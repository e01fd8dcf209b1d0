' Form9 allocates large fixed-size arrays as instance fields when it is created, builds its
' controls in the constructor, and releases its designer components when disposed.
Option Explicit On

Imports System
Imports System.Windows.Forms
Imports System.ComponentModel

Partial Public Class Form9 : Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。

    Dim KARIMOJI(10000000) As String, KARIX(1000000) As Long, KARIY(1000000) As Long
    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so this holds 9 rows of 500001 Long values.
    ''' </summary>
    Dim LINEXY(8, 500000) As Long
    Dim MOJI(1000000) As String, MOJIXY(1000000) As String, MKETU(10) As String, MXZ(10) As String
    Dim XLINE(100000) As Integer, YLINE(100000) As Integer, YZAKAZU(100000) As Integer
    Dim LENKETU(256) As String
    Dim strNAME(100) As String, strNAMEA(100) As String, strNAMEB(100) As String
    Dim strNAMED(100) As String, strNAMEE(100) As String, strNAMEF(100) As String
    Dim strNAMEG(100) As String, strNAMEH(100) As String
    Dim MOJIRET(1000000) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call, and the Nothing check covers a
        ' form that has no component container.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
