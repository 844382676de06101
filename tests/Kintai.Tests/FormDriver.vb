Imports System.Reflection
Imports System.Windows.Forms

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: answers the modal dialogs and message boxes that the code under test opens. A
''' timer on the test's thread looks among Application.OpenForms for the newest visible form and
''' hands it to the next step whose form type matches ("MessageBoxForm" for a message box).
''' </summary>
Public Class DialogScript
    Implements IDisposable

    Private ReadOnly steps As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private WithEvents tmr As New Timer With {.Interval = 50}
    ''' <summary>The text of every message box answered, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private failure As Exception

    Public Function Answer(ByVal strFormType As String, ByVal act As Action(Of Form)) As DialogScript
        steps.Enqueue(New KeyValuePair(Of String, Action(Of Form))(strFormType, act))
        tmr.Start()
        Return Me
    End Function

    ''' <summary>Records a message box's text and presses the button whose text starts with strButton.</summary>
    Public Function AnswerMessage(ByVal strButton As String) As DialogScript
        Return Answer("MessageBoxForm", Sub(f)
                                            Messages.Add(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                                            Click(f, strButton)
                                        End Sub)
    End Function

    Public ReadOnly Property Done As Boolean
        Get
            Return steps.Count = 0
        End Get
    End Property

    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
        Dim frm As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible Then frm = f
        Next
        If steps.Count = 0 Then
            tmr.Stop()
        ElseIf frm IsNot Nothing AndAlso frm.GetType().Name = steps.Peek().Key Then
            ' Posted, so that this tick returns and the timer goes on ticking while the step
            ' opens a nested modal loop (Mono does not re-enter a busy timer).
            Dim act As Action(Of Form) = steps.Dequeue().Value
            frm.BeginInvoke(New MethodInvoker(Sub()
                                                  Try
                                                      act.Invoke(frm)
                                                  Catch ex As Exception
                                                      failure = ex
                                                      frm.Close()
                                                  End Try
                                              End Sub))
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Dispose()
        If failure IsNot Nothing Then Throw New InvalidOperationException("A dialog step failed.", failure)
    End Sub

    ''' <summary>Finds a control or menu item by name anywhere on the form.</summary>
    Public Shared Function Find(Of T)(ByVal frm As Form, ByVal strName As String) As T
        Dim found() As Control = frm.Controls.Find(strName, True)
        If found.Length > 0 Then Return CObj(found(0))
        For Each strip As ToolStrip In frm.Controls.OfType(Of ToolStrip)()
            For Each item As ToolStripItem In AllItems(strip.Items)
                If item.Name = strName Then Return CObj(item)
            Next
        Next
        Throw New ArgumentException(strName)
    End Function

    Private Shared Iterator Function AllItems(ByVal items As ToolStripItemCollection) As IEnumerable(Of ToolStripItem)
        For Each item As ToolStripItem In items
            Yield item
            If TypeOf item Is ToolStripMenuItem Then
                For Each child As ToolStripItem In AllItems(CType(item, ToolStripMenuItem).DropDownItems)
                    Yield child
                Next
            End If
        Next
    End Function

    ''' <summary>Clicks the button whose text starts with strText.</summary>
    Public Shared Sub Click(ByVal frm As Form, ByVal strText As String)
        For Each btn As Button In AllControls(frm).OfType(Of Button)()
            If btn.Text.Replace("&", "").StartsWith(strText) Then
                btn.PerformClick()
                Return
            End If
        Next
        Throw New ArgumentException(strText)
    End Sub

    Private Shared Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each child As Control In AllControls(c)
                Yield child
            Next
        Next
    End Function
End Class

''' <summary>
''' Test helper: installs the trial marker with the real MelvaLia installer (Install, then Commit,
''' as installutil runs it) into a temporary windir, once per test run.
''' </summary>
Public Module Installed
    Private strWindir As String

    Public Function Windir() As String
        If strWindir Is Nothing Then
            strWindir = IO.Path.Combine(IO.Path.GetTempPath(), "kintai-" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(IO.Path.Combine(strWindir, "system32"))
            Environment.SetEnvironmentVariable("windir", strWindir)
            Dim state As New Hashtable
            Using objInstaller As New MelvaLia.Installer1
                objInstaller.Install(state)
                objInstaller.Commit(state)
            End Using
        End If
        Environment.SetEnvironmentVariable("windir", strWindir)
        Return strWindir
    End Function
End Module
