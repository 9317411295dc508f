' Supplies the option dialog form's constructor and disposal, plus state fields that begin
' cleared: Boolean flags set to False and no mouse button.
Imports System.Web

Partial Public Class OptionDialog
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。

    Private hkm As New HotKeyMap
    Private _FontChanged As Boolean = False
    Private _ColorChanged As Boolean = False
    Private _IsBackColorChanged As Boolean = False
    Private _IsGrowlConfigChanged As Boolean = False

    ''' <summary>
    ''' Typed as Object, so it starts out holding a boxed Boolean False.
    ''' </summary>
    Private _DoubleClick As Object = False
    Private _MouseButton As MouseButtons = MouseButtons.None

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
