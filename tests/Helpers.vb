
''' <summary>Reaches a form's designer fields and handlers by name, as the program itself does.</summary>
Module Helpers
    Const All As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    Function Get_(o As Object, name As String) As Object
        Dim t = o.GetType()
        Do While t IsNot Nothing
            Dim p = t.GetProperty(name, All Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing AndAlso p.GetIndexParameters().Length = 0 Then Return p.GetValue(o)
            Dim f = t.GetField(name, All Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(o)
            t = t.BaseType
        Loop
        Throw New MissingMemberException(o.GetType().Name, name)
    End Function

    Function Ctl(Of T)(o As Object, name As String) As T
        Return CType(Get_(o, name), T)
    End Function

    Function MDOf(o As Object, Optional name As String = "MDraw") As MetaDraw
        Return Ctl(Of MetaDraw)(o, name)
    End Function

    Function Invoke(o As Object, name As String, ParamArray args As Object()) As Object
        Dim t = o.GetType()
        Do While t IsNot Nothing
            For Each m In t.GetMethods(All Or BindingFlags.DeclaredOnly)
                If m.Name = name AndAlso m.GetParameters().Length = args.Length Then
                    Try
                        Return m.Invoke(o, args)
                    Catch ex As TargetInvocationException
                        Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
                    End Try
                End If
            Next
            t = t.BaseType
        Loop
        Throw New MissingMethodException(o.GetType().Name, name)
    End Function

    Sub Click(o As Object, name As String)
        Ctl(Of Button)(o, name).PerformClick()
    End Sub

    ''' <summary>Raises a control's own mouse events as a pointer would.</summary>
    Sub Mouse(c As Control, kind As String, x As Integer, y As Integer, Optional b As MouseButtons = MouseButtons.Left, Optional clicks As Integer = 1)
        Invoke(c, "OnMouse" & kind, New MouseEventArgs(b, clicks, x, y, 0))
    End Sub

    Sub Drag(c As Control, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        Mouse(c, "Down", x1, y1)
        Mouse(c, "Move", (x1 + x2) \ 2, (y1 + y2) \ 2)
        Mouse(c, "Move", x2, y2)
        Mouse(c, "Up", x2, y2)
    End Sub

    ''' <summary>Lets the form's timers run for the given time.</summary>
    Sub Pump(ms As Integer)
        Dim t = Environment.TickCount
        Do While Environment.TickCount - t < ms
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub
End Module

''' <summary>Opens the programs' forms as they open themselves; an error in a handler fails the test; every open form is disposed of after each test.</summary>
Public MustInherit Class FormTest
    Implements IDisposable
    Private ReadOnly Errors As New List(Of Exception)
    Private ReadOnly OnError As Threading.ThreadExceptionEventHandler = Sub(s, e) Errors.Add(e.Exception)

    Private ReadOnly Watchdog As New Timer With {.Interval = 500}
    Private ReadOnly Seen As New Dictionary(Of Form, Integer)

    ''' <summary>A modal dialog that no test answers is closed after 5 s and fails the test, so nothing hangs.</summary>
    Public Sub New()
        AddHandler Application.ThreadException, OnError
        AddHandler Watchdog.Tick, Sub()
                                      For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                          If Not (f.Visible AndAlso f.Modal) Then Continue For
                                          If Not Seen.ContainsKey(f) Then Seen(f) = Environment.TickCount
                                          If Environment.TickCount - Seen(f) > 5000 Then
                                              Errors.Add(New Exception("An unanswered dialog opened: " & f.Text & " " & String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text))))
                                              f.DialogResult = DialogResult.Cancel
                                          End If
                                      Next
                                  End Sub
        Watchdog.Start()
    End Sub

    ''' <summary>A program's type by its full name.</summary>
    Protected Shared Function TypeOf_(typeName As String) As Type
        For Each a In AppDomain.CurrentDomain.GetAssemblies()
            Dim t = a.GetType(typeName)
            If t IsNot Nothing Then Return t
        Next
        Dim asm = Assembly.Load(typeName.Split("."c)(0).Replace("ADO_Base", "ADOBase").Replace("MD_DragDrop", "MDDragDrop"))
        Return asm.GetType(typeName, True)
    End Function

    ''' <summary>Creates a program's form as its start does (its default instance, My.Forms.X, where the program has one; else New) and shows it so its Load runs.</summary>
    Protected Function Open(typeName As String) As Form
        Dim t = TypeOf_(typeName), ns = typeName.Substring(0, typeName.LastIndexOf("."c))
        Dim my = t.Assembly.GetType(ns & ".My.MyProject")
        Dim forms = my?.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static)?.GetValue(Nothing)
        If forms IsNot Nothing AndAlso forms.GetType().GetProperty(t.Name) IsNot Nothing Then Return Show(CType(Get_(forms, t.Name), Form))
        Return Show(CType(Activator.CreateInstance(t), Form))
    End Function

    Protected Function Show(f As Form) As Form
        f.Show()
        Application.DoEvents()
        Check()
        Return f
    End Function

    ''' <summary>Fails the test with the first error a handler raised.</summary>
    Protected Sub Check()
        If Errors.Count > 0 Then
            Dim e = Errors(0)
            Errors.Clear()
            Throw New Exception("The program raised: " & e.Message, e)
        End If
    End Sub

    ''' <summary>Answers the next modal form of the named type (any modal form for "") from inside its own modal loop; the result tells whether it came.</summary>
    Protected Function Answer(name As String, act As Action(Of Form)) As Func(Of Boolean)
        Dim done = False, t As New Timer With {.Interval = 50}, started = Environment.TickCount
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Visible AndAlso (f.GetType().Name = name OrElse (name = "" AndAlso f.Modal)) Then
                                       t.Stop() : done = True
                                       act(f)
                                       If f.Visible Then f.Close()
                                       Return
                                   End If
                               Next
                               If Environment.TickCount - started > 8000 Then t.Stop()
                           End Sub
        t.Start()
        Return Function() done
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Watchdog.Stop()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Application.DoEvents()
        RemoveHandler Application.ThreadException, OnError
        Check()
    End Sub
End Class

Module Pointer
    ''' <summary>The client point over a logical point, found from the control's own ClientToLogic.</summary>
    Function ClientOf(md As MetaDraw, x As Integer, y As Integer) As Point
        Dim a = md.ClientToLogic(New Point(0, 0)), b = md.ClientToLogic(New Point(1000, 1000))
        Return New Point(CInt((x - a.X) * 1000.0 / (b.X - a.X)), CInt((y - a.Y) * 1000.0 / (b.Y - a.Y)))
    End Function

    ''' <summary>A left click as the system delivers it: down, up, Click.</summary>
    Sub ClickAt(c As Control, p As Point, Optional b As MouseButtons = MouseButtons.Left)
        Mouse(c, "Down", p.X, p.Y, b)
        Mouse(c, "Up", p.X, p.Y, b)
        Invoke(c, "OnClick", New MouseEventArgs(b, 1, p.X, p.Y, 0))
    End Sub

    Sub DragL(md As MetaDraw, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
        Dim p = ClientOf(md, x1, y1), q = ClientOf(md, x2, y2)
        Drag(md, p.X, p.Y, q.X, q.Y)
    End Sub

    Sub Near(e As Rectangle, a As Rectangle, Optional tol As Integer = 4)
        Assert.True(Math.Abs(e.Left - a.Left) <= tol AndAlso Math.Abs(e.Top - a.Top) <= tol AndAlso Math.Abs(e.Right - a.Right) <= tol AndAlso Math.Abs(e.Bottom - a.Bottom) <= tol, "expected " & e.ToString() & ", got " & a.ToString())
    End Sub

    ''' <summary>The repository's root, found from the test assembly's folder.</summary>
    Function Root() As String
        Dim d = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(d, "MetaDrawSamples.slnx"))
            d = IO.Path.GetDirectoryName(d.TrimEnd("/"c))
        Loop
        Return d
    End Function

    ''' <summary>Every object's value of one property, bottom first; Current is restored.</summary>
    Function Each_(Of T)(md As MetaDraw, f As Func(Of MetaDraw, T)) As T()
        Dim keep = md.Current, r As New List(Of T)
        md.ObjMove(ObjMove.MoveFirst)
        Do While md.Current <> 0
            r.Add(f(md))
            md.ObjMove(ObjMove.MoveNext)
        Loop
        md.Current = keep
        Return r.ToArray()
    End Function
End Module

Module Dialogs
    Iterator Function All(c As Control) As IEnumerable(Of Control)
        For Each x As Control In c.Controls
            Yield x
            For Each y In All(x)
                Yield y
            Next
        Next
    End Function

    ''' <summary>Answers a file dialog as a person does: types the path into its file name box and presses Open.</summary>
    Function ChooseFile(path As String) As Action(Of Form)
        Return Sub(d)
                   All(d).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   All(d).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
               End Sub
    End Function
End Module
