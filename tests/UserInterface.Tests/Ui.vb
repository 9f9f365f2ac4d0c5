Imports System.Threading

''' <summary>
''' Runs test code on one thread with a message loop, as the program runs, so that the forms' default
''' instances (My.Forms, one set a thread) are the ones the program's own code shows. A message box
''' is closed as soon as it opens, and its text is kept in Messages; a save dialog is answered with
''' SaveAs.
''' </summary>
Public Module Ui
    Public ReadOnly Messages As New List(Of String)
    Public SaveAs As String
    Private oThread As Thread
    Private oPump As Control
    Private WithEvents oTimer As System.Windows.Forms.Timer

    Public Sub Run(ByVal action As Action)
        If oPump Is Nothing Then
            Dim ready As New ManualResetEvent(False)
            oThread = New Thread(Sub()
                                     oPump = New Control()
                                     oPump.CreateControl()
                                     oTimer = New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                     ready.Set()
                                     Application.Run()
                                 End Sub)
            oThread.SetApartmentState(ApartmentState.STA)
            oThread.Start()
            ready.WaitOne()
        End If
        Dim failure As Exception = Nothing
        oPump.Invoke(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             failure = ex
                         End Try
                     End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Sub [Stop]()
        If oPump Is Nothing Then Exit Sub
        Run(Sub()
                For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    oForm.Dispose()
                Next
                oTimer.Dispose()
                Application.ExitThread()
            End Sub)
        oThread.Join()
        oPump = Nothing
    End Sub

    Private Sub oTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles oTimer.Tick
        For Each oForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If oForm.GetType().Name = "MessageBoxForm" Then
                Dim field = oForm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(CStr(field.GetValue(oForm)))
                oForm.Close()
            ElseIf oForm.GetType().Name = "DialogForm" AndAlso SaveAs IsNot Nothing Then
                oForm.Controls.OfType(Of ComboBox)().First(Function(c) Not c.Text.Contains("(*.")).Text = SaveAs
                SaveAs = Nothing
                oForm.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
            End If
        Next
    End Sub
End Module

''' <summary>
''' Every test class joins this collection, so the tests run one at a time on the one UI thread, which
''' is ended after the last.
''' </summary>
<CollectionDefinition("Forms")>
Public Class FormsCollection
    Implements ICollectionFixture(Of UiThread)
End Class

Public Class UiThread
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Stop()
    End Sub
End Class
