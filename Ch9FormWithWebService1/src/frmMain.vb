Imports Ch9FormWithWebService1.localhost
Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'This procedure will load a datagrid with the latest
        'list of publishers

        'This code will instantiate a new service object
        Dim objWS As New Service1
        ' The form waits on this synchronous call during Load; a failed call is reported and leaves
        ' the grid empty.
        Try
            dgrPublisher.DataSource = objWS.DbConnect
        Catch e1 As Exception
            MessageBox.Show("Unknown error has occured: " & e1.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnCompute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompute.Click

        'This procedure will call the SalesTotal method of
        'the web service. The SalesTotal function will be
        'passed the variables listed below and the answer
        'returned will be placed in the textbox.

        'Declare declaration variable
        Dim decTax As Decimal

        'This code will instantiate a new service object
        Dim objWS As New Service1

        ' CDec throws on empty or non-numeric text; the catch then shows the message and leaves
        ' txtTotal and the fields' lock as they were.
        Try

            'This code will assign the tax rate based upon
            'the radio button.
            If radFive.Checked = True Then
                ' Rates are sent as fractions, so the 5% option is passed as 0.05.
                decTax = 0.05
                'We use the method SalesTotal from our service object
                '   Call the SalesTotal() function in the web service
                '   pass the parameters to the function
                '   convert the result to a string
                '   put the result into the txtTotal Textbox
                txtTotal.Text = objWS.SalesTotal(CDec(txtSalePrice.Text), decTax, CDec(txtDiscount.Text)).ToString

            ElseIf radEight.Checked = True Then
                decTax = 0.08
                '   Call the SalesTotal() function in the web service
                '   pass the parameters to the function
                '   convert the result to a string
                '   put the result into the txtTotal Textbox
                txtTotal.Text = objWS.SalesTotal(CDec(txtSalePrice.Text), decTax, CDec(txtDiscount.Text)).ToString

            ElseIf radTen.Checked = True Then
                decTax = 0.1
                '   Call the SalesTotal() function in the web service
                '   pass the parameters to the function
                '   convert the result to a string
                '   put the result into the txtTotal Textbox
                txtTotal.Text = objWS.SalesTotal(CDec(txtSalePrice.Text), decTax, CDec(txtDiscount.Text)).ToString

            Else
                ' With no option checked, as after Clear, a tax rate of zero is sent.
                decTax = 0
                '   Call the SalesTotal() function in the web service
                '   pass the parameters to the function
                '   convert the result to a string
                '   put the result into the txtTotal Textbox
                txtTotal.Text = objWS.SalesTotal(CDec(txtSalePrice.Text), decTax, CDec(txtDiscount.Text)).ToString

            End If

        Catch e1 As Exception
            MessageBox.Show("Unknown error has occured: " & e1.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        'this code will set the text box values to readonly
        'since a computation has already taken place

        txtSalePrice.ReadOnly = True
        ' Only a successful computation reaches here; Clear unlocks the fields.
        txtDiscount.ReadOnly = True

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        'This procedure flushes out all the fields and resets
        'the objects back to the state they were at when the
        'form loaded.

        'the follow 2 lines set the text box values back to
        'readwrite status
        txtSalePrice.ReadOnly = False
        txtDiscount.ReadOnly = False

        ' Unchecking all three leaves no tax option selected, so the next Compute sends a tax of
        ' zero.
        radFive.Checked = False
        radEight.Checked = False
        radTen.Checked = False

        ' The emptied fields make the next Compute fail in CDec until both are filled in again.
        txtSalePrice.Text = ""
        txtDiscount.Text = ""
        txtTotal.Text = ""

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        'This procedure ends the application

        Me.Dispose()

    End Sub

End Class
