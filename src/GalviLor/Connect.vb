' Acts as a COM add-in entry point under a fixed GUID and ProgID, which a host application loads
' through the IDTExtensibility2 interface. Only OnConnection does any work: it stores the host
' application object and the add-in's own instance in two fields. The startup, update, shutdown
' and disconnection callbacks are empty, and nothing in the class reads the stored fields
' afterward.
#Region "Imports ステートメント"
Imports Extensibility
Imports System.Runtime.InteropServices
#End Region

#Region "Extensibility のコード全般"
''' <summary>GalviLor 用の Extensibility オブジェクト。</summary>
<GuidAttribute("95ED5DE3-A634-4135-B938-3B9753380A25"), ProgIdAttribute("EmploymentInput.Connect")> _
Public Class Connect : Implements Extensibility.IDTExtensibility2
#Region "IDTExtensibility2 メソッド実装"
    ''' <summary>
    ''' Typed as Object, so any call made on the host through it is late-bound; it stays Nothing
    ''' until the host calls OnConnection.
    ''' </summary>
    Private applicationObject As Object
    Private addInInstance As Object

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this empty constructor; COM activation
    ''' needs a public parameterless one.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
    End Sub

    ''' <summary>ホストアプリケーションがシャットダウンを開始する時のイベント ハンドラ。</summary>
    ''' <param name="custom">アドインに渡される追加情報。</param>
    Public Sub OnBeginShutdown(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnBeginShutdown
    End Sub

    ''' <summary>アドインの一覧が変更された時のイベント ハンドラ。</summary>
    ''' <param name="custom">アドインに渡される追加情報。</param>
    Public Sub OnAddInsUpdate(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnAddInsUpdate
    End Sub

    ''' <summary>ホストアプリケーションの起動が完了した時のイベント ハンドラ。</summary>
    ''' <param name="custom">アドインに渡される追加情報。</param>
    Public Sub OnStartupComplete(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnStartupComplete
    End Sub


    ''' <summary>ホストアプリケーションからアドインが切断される時のイベント ハンドラ。</summary>
    ''' <param name="RemoveMode">切断の発生を記述している ext_DisconnectMode 型の値。</param>
    ''' <param name="custom">ホストアプリケーションの特定情報、または切断の詳細を示す配列。</param>
    Public Sub OnDisconnection(ByVal RemoveMode As Extensibility.ext_DisconnectMode, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnDisconnection
    End Sub

    ''' <summary>アドインがホストアプリケーションに接続される時のイベント ハンドラ。</summary>
    ''' <param name="application">ホストアプリケーションのオブジェクト。</param>
    ''' <param name="connectMode">この接続の発生方法を記述している ext_ConnectMode 型の値。</param>
    ''' <param name="addInInst">接続されるアドインのオブジェクト表現。</param>
    ''' <param name="custom">ホスト環境に関する追加情報の配列。</param>
    Public Sub OnConnection(ByVal application As Object, ByVal connectMode As Extensibility.ext_ConnectMode, ByVal addInInst As Object, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnConnection
        ' The connect mode and custom array are not examined; only the two references are kept for
        ' the add-in's lifetime.
        applicationObject = application
        addInInstance = addInInst
    End Sub
#End Region
End Class
#End Region
