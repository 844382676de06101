' Implements the host's IDTExtensibility2 add-in lifecycle as a COM class, where only OnConnection
' does work, keeping the host application and add-in instance objects, and the other callbacks are
' empty.
Option Strict Off
Option Explicit On

Imports Extensibility
Imports System.Runtime.InteropServices



<GuidAttribute("61A4B212-4188-4ADD-A073-AD9562E2DE06"), ProgId("MonToolAddin.Connect")> Public Class Connect
	Implements Extensibility.IDTExtensibility2
	
	''' <summary>
	''' Stays Nothing until the host calls OnConnection, which is the only place that sets it.
	''' </summary>
	Private applicationObject As Object
	Private addInInstance As Object

	Public Sub OnBeginShutdown(ByRef custom As Array) Implements Extensibility.IDTExtensibility2.OnBeginShutdown
	End Sub
	
	Public Sub OnAddInsUpdate(ByRef custom As Array) Implements Extensibility.IDTExtensibility2.OnAddInsUpdate
	End Sub
	
	Public Sub OnStartupComplete(ByRef custom As Array) Implements Extensibility.IDTExtensibility2.OnStartupComplete
	End Sub
	
	Public Sub OnDisconnection(ByVal RemoveMode As Extensibility.ext_DisconnectMode, ByRef custom As Array) Implements Extensibility.IDTExtensibility2.OnDisconnection
	End Sub
	
	''' <summary>
	''' connectMode and custom are ignored, so every connect mode stores the same two objects.
	''' </summary>
	Public Sub OnConnection(ByVal application As Object, ByVal connectMode As Extensibility.ext_ConnectMode, ByVal addInInst As Object, ByRef custom As Array) Implements Extensibility.IDTExtensibility2.OnConnection
		applicationObject = application
		addInInstance = addInInst
	End Sub
End Class
