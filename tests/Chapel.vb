Imports System.Reflection
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports sanctuary

' Every test opens its own Form1 on one X display, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Opens Form1 as the program does, and reaches the parts of it that a user reaches
Friend Module Chapel

    Public ReadOnly Navigated As New List(Of String)

    'Form1, loaded, with the addresses that WebBrowser1 is handed kept in Navigated
    Public Function Open() As Form1
        Dim f As New Form1
        Dim host As FieldInfo = GetType(WebBrowserBase).GetField("webHost", BindingFlags.NonPublic Or BindingFlags.Instance)
        host.SetValue(f.WebBrowser1, New BrowserRecorder(host.FieldType).GetTransparentProxy())
        Navigated.Clear()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    'Form1 with ILLINOIS and SPRINGFIELD picked
    Public Function Springfield() As Form1
        Dim f As Form1 = Open()
        Pick(f.ListBox1, "IL")
        Pick(f.ListBox2, "SPRINGFIELD")
        Return f
    End Function

    'Raise a control's Click event, as a mouse click does
    Public Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    'Select an item of a list by its value, then click it
    Public Sub Pick(ByVal list As ListBox, ByVal value As String)
        list.SelectedValue = value
        Click(list)
    End Sub

    'Call one of Form1's private members
    Public Function Run(ByVal f As Form1, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Function

    Public Function Restrict(ByVal f As Form1) As String
        Return GetType(Form1).GetField("restrict", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Public Function Grid(ByVal f As Form1, ByVal column As String) As List(Of String)
        Return (From r As DataRow In CType(f.DataGridView1.DataSource, DataTable).Rows Select v = r(column).ToString).ToList()
    End Function

    Public Function Items(ByVal list As ListBox) As List(Of String)
        Return (From r As DataRowView In list.Items Select list.GetItemText(r)).ToList()
    End Function

    'Stands in for Mono's browser engine, which has none here, and keeps what Navigate hands it
    Private Class BrowserRecorder
        Inherits RealProxy

        Public Sub New(ByVal t As Type)
            MyBase.New(t)
        End Sub

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            Dim c As IMethodCallMessage = msg
            Dim t As Type = CType(c.MethodBase, MethodInfo).ReturnType
            Dim result As Object = Nothing
            If c.MethodName = "Go" Then Navigated.Add(c.Args(0))
            If c.MethodName = "get_Navigation" Then
                result = New BrowserRecorder(t).GetTransparentProxy()
            ElseIf t.IsValueType AndAlso t IsNot GetType(Void) Then
                result = Activator.CreateInstance(t)
            End If
            Return New ReturnMessage(result, Nothing, 0, c.LogicalCallContext, c)
        End Function
    End Class

End Module

'Answers the modal windows that a test opens: each tick it keeps what the topmost window other
'than Form1 says, and hands that window to the test's act
Friend Class Watcher
    Implements IDisposable

    Private WithEvents Timer As New Timer With {.Interval = 100}
    Private ReadOnly act As Action(Of Form)
    Private ReadOnly acting As New List(Of Form)
    Public ReadOnly Seen As New List(Of String)

    Public Sub New(ByVal answer As String)
        Me.New(Sub(f) Press(f, answer))
    End Sub

    Public Sub New(ByVal act As Action(Of Form))
        Me.act = act
        Timer.Start()
    End Sub

    'Only the topmost window is answered; one that act opened another from waits for it
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(w) w.Visible AndAlso Not TypeOf w Is Form1 AndAlso Not acting.Contains(w))
        If f Is Nothing Then Return
        Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Seen.Add(f.Text & "|" & If(text Is Nothing, f.Name, text.GetValue(f)))
        ' act runs after the tick, since Mono fires no tick while one runs
        acting.Add(f)
        f.BeginInvoke(Sub()
                          act(f)
                          acting.Remove(f)
                      End Sub)
    End Sub

    'Press the button with this text on a window, or close a window that has none
    Public Shared Sub Press(ByVal f As Form, ByVal answer As String)
        Dim button As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer)
        If button Is Nothing Then f.Close() Else button.PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer.Dispose()
    End Sub

End Class
