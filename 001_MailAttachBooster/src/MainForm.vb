' Partial main form that builds its controls in the constructor, keeps lists of file and
' extra-file settings plus temporary directories, and frees designer components on dispose.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Partial Public Class MainForm
	Inherits System.Windows.Forms.Form

	#Region " ...        | Windows Form デザイナー                            |..       "
	'** Windows フォーム デザイナーで必要です。
	Private components As System.ComponentModel.IContainer
	Private FileSettingList As List(Of FileSetting) = New List(Of FileSetting) 'ファイル送信設定一覧
	Private AddSettings As Hashtable = New Hashtable '追加ファイル設定情報一覧
	''' <summary>
	''' Public, so code outside this class can read and add to it.
	''' </summary>
	Public TempDirList As List(Of String) = New List(Of String) '一時展開した添付ファイル一覧
	#End Region

	Public Sub New()
		InitializeComponent()
	End Sub

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' components may never be assigned, so the null check is needed; it is released only on
		' explicit disposal (disposing True), not during finalization.
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub
End Class
