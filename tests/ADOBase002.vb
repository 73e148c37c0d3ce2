''' <summary>
''' Checks the ADO_Base form through clicks and drags, and each test instance gets a fresh database
''' copied from a temporary snapshot that is made once and deleted again in Dispose. Picture reduces
''' the drawing to each object's type number and bounds, so drawings can be compared across row
''' moves. The asserts fix the buttons: cmdNavigate_0 to _3 go to the first, previous, next and last
''' row; cmdEdit_8, _11 and _1 draw a rectangle, an ellipse and a polyline; and cmdEdit_2 erases the
''' object under a drag. When the form closes with changes, Cancel keeps it open, No discards the
''' change and Yes saves the drawing into the current row's PictureData.
''' </summary>
Public Class ADOBase002
    Inherits FormTest

    ''' <summary>Puts a fresh copy of the built mdraw.mdb where the program looks for it (next to the running executable, here the test host) and removes it afterwards.</summary>
    Public Sub New()
        Dim built = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "mdraw.mdb")
        Dim pristine = IO.Path.Combine(IO.Path.GetTempPath(), "mdraw-tests.mdb")
        If Not IO.File.Exists(pristine) Then IO.File.Copy(built, pristine)
        Dim target = IO.Path.Combine(Application.StartupPath, "mdraw.mdb")
        IO.File.Delete(target)
        IO.File.Copy(pristine, target)
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "mdraw.mdb"))
    End Sub

    Function Rows(f As Form) As BindingSource
        Return Ctl(Of BindingSource)(f, "BindingSource")
    End Function

    Function Picture(md As MetaDraw) As String
        Return String.Join(";", Each_(md, Function(m) CInt(m.ObjType) & m.ObjGetBounds(0).ToString()))
    End Function

    <Fact>
    Public Sub Start_ShowsTheFirstRowsPicture()
        Dim f = Open("ADO_Base.ADO_Form"), md = MDOf(f, "MetaDraw")
        Assert.True(Rows(f).Count >= 2)
        Assert.Equal(0, Rows(f).Position)
        Assert.True(md.ObjCount(ObjHandle.All) > 0)
    End Sub

    <Fact>
    Public Sub DrawEraseRectangleEllipse_AndClearPicture()
        Dim f = Open("ADO_Base.ADO_Form"), md = MDOf(f, "MetaDraw")
        Click(f, "cmdClear")
        Assert.Equal(0, md.ObjCount(ObjHandle.All))
        Click(f, "cmdEdit_8") : DragL(md, 100, 100, 400, 300)
        Click(f, "cmdEdit_11") : DragL(md, 500, 400, 800, 700)
        Click(f, "cmdEdit_1") : DragL(md, 100, 800, 900, 900)
        Assert.Equal({ObjectTypes.mdRect, ObjectTypes.mdEllipse, ObjectTypes.mdPolyline}, Each_(md, Function(m) m.ObjType))
        Click(f, "cmdEdit_2") : DragL(md, 650, 550, 650, 560)
        Assert.Equal({ObjectTypes.mdRect, ObjectTypes.mdPolyline}, Each_(md, Function(m) m.ObjType))
    End Sub

    <Fact>
    Public Sub FirstPreviousNextLast_ShowEachRow_AndKeepStrokesMadeBeforeMoving()
        Dim f = Open("ADO_Base.ADO_Form"), md = MDOf(f, "MetaDraw"), bs = Rows(f)
        Dim first = Picture(md)
        Click(f, "cmdNavigate_2")
        Assert.Equal(1, bs.Position)
        Dim second = Picture(md)
        Assert.NotEqual(first, second)
        Click(f, "cmdEdit_8") : DragL(md, 100, 100, 300, 300)
        Dim drawn = Picture(md)
        Click(f, "cmdNavigate_3")
        Assert.Equal(bs.Count - 1, bs.Position)
        Click(f, "cmdNavigate_0")
        Assert.Equal(first, Picture(md))
        Click(f, "cmdNavigate_2")
        Assert.Equal(drawn, Picture(md))
        Click(f, "cmdNavigate_1")
        Assert.Equal(0, bs.Position)
    End Sub

    <Fact>
    Public Sub DeleteRowNewRowAndSave_AreThereAfterARestart_NewRowGetsItsIdAndSavesAgainInPlace()
        Dim f = Open("ADO_Base.ADO_Form"), md = MDOf(f, "MetaDraw"), bs = Rows(f)
        Dim id = Function(i As Integer) CInt(CType(bs(i), Data.DataRowView)("id"))
        Dim n = bs.Count, ids = Enumerable.Range(0, n).Select(id).ToList()
        Click(f, "cmdDelete")
        Click(f, "cmdSave")
        Assert.Equal(ids.Skip(1), Enumerable.Range(0, bs.Count).Select(id))
        Click(f, "cmdRecNew")
        Assert.Equal(n, bs.Count)
        Assert.Equal(n - 1, bs.Position)
        Assert.Equal(0, md.ObjCount(ObjHandle.All))
        Click(f, "cmdEdit_11") : DragL(md, 200, 200, 600, 500)
        Click(f, "cmdSave")
        Dim newId = id(n - 1)
        Assert.True(newId > ids.Max())
        Click(f, "cmdEdit_8") : DragL(md, 100, 100, 300, 300)
        Click(f, "cmdSave")
        f.Dispose()
        f = Open("ADO_Base.ADO_Form") : md = MDOf(f, "MetaDraw") : bs = Rows(f)
        Assert.Equal(ids.Skip(1).Concat({newId}), Enumerable.Range(0, bs.Count).Select(id))
        Click(f, "cmdNavigate_3")
        Assert.Equal({ObjectTypes.mdEllipse, ObjectTypes.mdRect}, Each_(md, Function(m) m.ObjType))
    End Sub

    <Fact>
    Public Sub ClosingWithChanges_AsksYesNoCancel()
        Dim f = Open("ADO_Base.ADO_Form"), md = MDOf(f, "MetaDraw")
        Click(f, "cmdClear")
        Dim came = Answer("", Sub(d) d.DialogResult = DialogResult.Cancel)
        f.Close()
        Assert.True(came())
        Assert.True(f.Visible AndAlso Not f.IsDisposed)
        came = Answer("", Sub(d) d.DialogResult = DialogResult.No)
        f.Close()
        Assert.True(came())
        f = Open("ADO_Base.ADO_Form") : md = MDOf(f, "MetaDraw")
        Assert.True(md.ObjCount(ObjHandle.All) > 0, "No drops the change")
        Click(f, "cmdClear")
        came = Answer("", Sub(d) d.DialogResult = DialogResult.Yes)
        f.Close()
        Assert.True(came())
        f = Open("ADO_Base.ADO_Form") : md = MDOf(f, "MetaDraw")
        Assert.Equal(0, md.ObjCount(ObjHandle.All))
        Dim saved As New IO.MemoryStream
        md.SavePicture(saved)
        Assert.Equal(saved.ToArray(), CType(CType(Rows(f).Current, Data.DataRowView)("PictureData"), Byte()))
    End Sub
End Class
