Imports Ch9FormWithWebService1.localhost

' Each test drives frmMain as the program does, against the stand-in web service of stubs/.
Public Class FormTests

    ''' <summary>
    ''' Passing True makes the search include nested containers, and the first match is the one
    ''' used; a missing name fails on the empty result array, and a control of another type fails
    ''' the cast.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Show raises the form's Load event on first display, so the returned form has already run its
    ''' startup work.
    ''' </summary>
    Private Shared Function OpenForm() As frmMain
        Dim form As New frmMain
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Clearing first resets the previous run's tax option and unlocks the fields, so each call
    ''' starts fresh; a Nothing taxOption leaves every tax option unchecked.
    ''' </summary>
    Private Shared Sub Compute(ByVal form As Form, ByVal salePrice As String, ByVal discount As String, ByVal taxOption As String)
        Find(Of Button)(form, "btnClear").PerformClick()
        Find(Of TextBox)(form, "txtSalePrice").Text = salePrice
        Find(Of TextBox)(form, "txtDiscount").Text = discount
        If taxOption IsNot Nothing Then Find(Of RadioButton)(form, taxOption).Checked = True
        Find(Of Button)(form, "btnCompute").PerformClick()
    End Sub

    ' While Active, sends requests for localhost to a closed port instead.
    Private Class Unreachable
        Implements Net.IWebRequestCreate
        ''' <summary>
        ''' Shared, so the registered instance and the tests toggle the same flag; when False,
        ''' Create passes the requested uri through unchanged and the service is reached normally.
        ''' </summary>
        Public Shared Active As Boolean
        Public Function Create(ByVal uri As Uri) As Net.WebRequest Implements Net.IWebRequestCreate.Create
            Return Net.WebRequest.CreateDefault(If(Active, New Uri("http://127.0.0.1:9/"), uri))
        End Function
    End Class

    ' Runs the action, closes the dialog it shows and returns that dialog's caption.
    Private Shared Function DialogCaption(ByVal action As Action) As String
        ' Stays Nothing if no other form is open while the action runs.
        Dim caption As String = Nothing
        ' The Tick handler runs on the UI thread, so it fires only while the message loop is
        ' pumped, such as during a modal dialog that the action blocks on.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        If TypeOf open IsNot frmMain Then
                                            caption = open.Text
                                            open.Close()
                                            ' Until a dialog is found, the timer keeps firing
                                            ' every 200 ms.
                                            closer.Stop()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        action()
        ' Stops the timer in case the action showed no dialog, so it cannot close a later one.
        closer.Stop()
        Return caption
    End Function

    <Fact>
    Public Sub LoadFillsGridWithPublishers()
        ' The expected rows come from reading the XML file directly, compared by count and then
        ' row by row in order.
        Dim expected As New DataSet
        expected.ReadXml("publishers.xml")
        Using form = OpenForm()
            Dim shown = CType(Find(Of DataGrid)(form, "dgrPublisher").DataSource, DataSet)
            Assert.Equal(expected.Tables("publishers").Rows.Count, shown.Tables("publishers").Rows.Count)
            For i = 0 To expected.Tables("publishers").Rows.Count - 1
                Assert.Equal(expected.Tables("publishers").Rows(i).ItemArray, shown.Tables("publishers").Rows(i).ItemArray)
            Next
        End Using
        ' With the service unreachable, Load reports the failure and the form opens with an empty grid.
        Net.WebRequest.RegisterPrefix("http://localhost/", New Unreachable)
        Unreachable.Active = True
        Try
            Dim form As frmMain = Nothing
            ' The form is assigned inside the lambda so it remains reachable after the dialog has
            ' been closed.
            Assert.Equal("Error", DialogCaption(Sub() form = OpenForm()))
            Assert.Null(Find(Of DataGrid)(form, "dgrPublisher").DataSource)
            form.Dispose()
        Finally
            ' Reset in Finally so that a failed assertion does not leave the remaining tests
            ' unable to reach the service.
            Unreachable.Active = False
        End Try
    End Sub

    <Fact>
    Public Sub ComputeShowsTotalForEachTaxOptionAndLocksFields()
        Using form = OpenForm()
            ' Each pair is a tax option and its expected total for price 100 and discount 10: (100
            ' − 10) × (1 + tax) gives 94.5, 97.2 and 99, and with no option checked the total is
            ' 90.
            For Each taxCase In {({"radFive", "94.5"}), ({"radEight", "97.2"}), ({"radTen", "99"}), ({Nothing, "90"})}
                Compute(form, "100", "10", taxCase(0))
                ' Comparing as Decimal ignores trailing zeros in the displayed total.
                Assert.Equal(CDec(taxCase(1)), CDec(Find(Of TextBox)(form, "txtTotal").Text))
                Assert.True(Find(Of TextBox)(form, "txtSalePrice").ReadOnly)
                Assert.True(Find(Of TextBox)(form, "txtDiscount").ReadOnly)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ComputeWithNonNumericFieldShowsErrorAndKeepsTotal()
        Using form = OpenForm()
            Compute(form, "100", "10", "radEight")
            ' ReadOnly only blocks typing, so setting Text from code still puts invalid input into
            ' the locked field.
            Find(Of TextBox)(form, "txtDiscount").Text = "ten"
            Assert.Equal("Error", DialogCaption(Sub() Find(Of Button)(form, "btnCompute").PerformClick()))
            ' Compared as a string, so the earlier total must remain exactly as displayed, with
            ' two decimals.
            Assert.Equal("97.20", Find(Of TextBox)(form, "txtTotal").Text)
            Assert.True(Find(Of TextBox)(form, "txtSalePrice").ReadOnly)
            Assert.True(Find(Of TextBox)(form, "txtDiscount").ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesFieldsUnchecksOptionsAndUnlocks()
        Using form = OpenForm()
            Compute(form, "100", "10", "radTen")
            Find(Of Button)(form, "btnClear").PerformClick()
            For Each name In {"txtSalePrice", "txtDiscount", "txtTotal"}
                Assert.Equal("", Find(Of TextBox)(form, name).Text)
            Next
            For Each name In {"radFive", "radEight", "radTen"}
                Assert.False(Find(Of RadioButton)(form, name).Checked)
            Next
            Assert.False(Find(Of TextBox)(form, "txtSalePrice").ReadOnly)
            Assert.False(Find(Of TextBox)(form, "txtDiscount").ReadOnly)
        End Using
    End Sub

    <Fact>
    Public Sub ExitDisposesForm()
        ' No Using block, because the Exit button itself is expected to dispose the form.
        Dim form = OpenForm()
        Find(Of Button)(form, "btnExit").PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub BeginEndPairsMatchSynchronousCalls()
        Dim objWS As New Service1
        ' With no callback and no state, the End method blocks until the asynchronous call
        ' completes.
        Assert.Equal(objWS.SalesTotal(100, 0.08D, 10), objWS.EndSalesTotal(objWS.BeginSalesTotal(100, 0.08D, 10, Nothing, Nothing)))
        ' The DataSets are compared through GetXml because DataSet equality is by reference.
        Assert.Equal(objWS.DbConnect().GetXml(), objWS.EndDbConnect(objWS.BeginDbConnect(Nothing, Nothing)).GetXml())
    End Sub

End Class
