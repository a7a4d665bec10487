Imports System.Security.Cryptography
Imports System.Text
Imports Licensing
Imports Orders

Public Class LicenceTests
    ''' <summary>
    ''' Hashes text the way the BSMD5 stub does: the UTF-8 bytes go through MD5 and each byte
    ''' becomes two lower-case hex digits. The order-form test builds its expected machine code with
    ''' this.
    ''' </summary>
    Private Shared Function Md5Hex(ByVal text As String) As String
        Using md5 As MD5 = MD5.Create()
            Return String.Concat(md5.ComputeHash(Encoding.UTF8.GetBytes(text)).Select(Function(b) b.ToString("x2")))
        End Using
    End Function

    ''' <summary>
    ''' Reads the same INI section and key that LicenseManager.CheckUnlock takes the activation code
    ''' from. It gives "" when the file beside the program, the section or the key is missing.
    ''' </summary>
    Private Shared Function StoredCode() As String
        Return BSCGV.BSini.ReadINI(StringTable.cnk(6708), StringTable.cnk(6724))
    End Function

    <Fact>
    Public Sub CheckUnlockStaysLockedWithAStoredCode()
        ' The first field is empty, so CheckUnlock skips it and builds the machine code from
        ' "host", the first non-empty field.
        u.LicenseManager.IsAvailableArray = {"", "host"}
        ' The INI file lies beside the test binaries and outlives this test. The order-form test
        ' later stores its own code under the same key.
        BSCGV.BSini.WriteINI(StringTable.cnk(6708), StringTable.cnk(6724), "AAAA-BBBB")
        Assert.Equal("AAAA-BBBB", StoredCode())
        ' A code is stored, yet CheckUnlock still answers False and keeps that same answer in the
        ' shared T_IsAvailable flag.
        Assert.False(u.LicenseManager.CheckUnlock())
        Assert.False(u.LicenseManager.T_IsAvailable)
    End Sub

    <Fact>
    Public Sub UnlockMenuGivesABoxInsteadOfTheOrderFormOnceUnlocked()
        RunOnUi(Sub()
                    Dim window As Views.MainForm = ShownMainWindow()
                    ' T_IsAvailable is Shared, so the test sets it to take the unlocked path and
                    ' resets it in Finally. Without the reset, the unlocked state would leak into
                    ' the other tests.
                    u.LicenseManager.T_IsAvailable = True
                    Try
                        ' Every box that opens is closed at once. Assert.Single requires that
                        ' exactly one box opened, and Assert.IsType requires that box's exact
                        ' type, so a DBoxOK or DBoxERR, though derived from DBoxTS, would fail.
                        Dim boxes = Answering(Sub(box) box.Close(), Sub() window.解锁限制UToolStripMenuItem.PerformClick())
                        Assert.IsType(Of BSCGV.DBoxTS)(Assert.Single(boxes))
                    Finally
                        u.LicenseManager.T_IsAvailable = False
                    End Try
                End Sub)
    End Sub

    <Fact>
    Public Sub UnlockMenuOpensTheOrderFormWhosePriceStepIsRefused()
        RunOnUi(Sub()
                    Dim window As Views.MainForm = ShownMainWindow()
                    ' Only error boxes are closed by the handler; the order form is left to hide
                    ' itself, which is checked below.
                    Dim boxes = Answering(Sub(modal)
                                              If TypeOf modal Is BSCGV.DBoxERR Then modal.Close()
                                          End Sub,
                                          Sub() window.解锁限制UToolStripMenuItem.PerformClick())
                    ' The order is fixed: the order form opens first, then the error box that
                    ' reports the refused price step.
                    Assert.Equal({GetType(ad.OrderForm), GetType(BSCGV.DBoxERR)}, boxes.Select(Function(b) b.GetType()).ToArray())
                    ' The expected message is whatever the string table gives for this id, so the
                    ' check holds however the table resolves it.
                    Assert.Equal(StringTable.cnk(11154), CType(boxes(1), BSCGV.DBoxERR).MessageLabel.Text)
                    Assert.False(boxes(0).Visible)
                    ' After the refusal the shared flag is still False, so nothing was unlocked.
                    Assert.False(u.LicenseManager.T_IsAvailable)
                End Sub)
    End Sub

    <Fact>
    Public Sub LicenseReaderAnswersARefusalWithItsDefaults()
        ' The same empty order is passed as both arguments to each LicenseReader call.
        Dim order As New PaymentOrder()
        Assert.Equal("", LicenseReader.ReadProductCode(order, order))
        Assert.False(LicenseReader.IsLicenseValid(order, order))
        Assert.False(LicenseReader.IsSerialValid(order, order))
        ' Both parse methods are checked in one loop. Each must return a record holding only
        ' defaults: Id 0 and empty strings.
        For Each answer As PaymentOrder In {LicenseReader.ParseOrderRecords(order, order), LicenseReader.ParseOrderRecord(order, order)}
            Assert.Equal(0, answer.Id)
            Assert.Equal("", answer.DingDanHao)
            Assert.Equal("", answer.ActivationCode)
            Assert.Equal("", answer.ZhiFuZhuangTai)
        Next
    End Sub

    <Fact>
    Public Sub OrderFormShowsTheMachineCodeAndItsButtonsEndInTheirBoxes()
        RunOnUi(Sub()
                    ' The first non-empty field is "board-7", so the machine code is built from
                    ' it, and "host" after it is never used.
                    u.LicenseManager.IsAvailableArray = {"", "board-7", "host"}
                    Using form As New ad.OrderForm()
                        form.Show()
                        ' The price step would close the form through the service's refusal; it is
                        ' stopped before it runs, so that the buttons can be used.
                        form.Timer1.Stop()
                        ' The expected value uses the same rule as CheckUnlock: the first
                        ' non-empty field joined with the same table string, then hashed.
                        Assert.Equal(Md5Hex("board-7" & StringTable.cnk(6738)), form.BsTextBoxEX1.Text)

                        ' 购买: a blank code is refused by a box that is then released, and the dialog stays; a code is stored trimmed, then refused.
                        Dim stayedOpen As Boolean = False
                        ' Any modal other than the input dialog, such as the notice or error box,
                        ' is closed as soon as it opens. The input dialog is given a blank code
                        ' first and then a padded one.
                        Dim boxes = Answering(Sub(modal)
                                                  Dim input = TryCast(modal, App.Dialogs.InputDialog)
                                                  If input Is Nothing Then
                                                      modal.Close()
                                                      Return
                                                  End If
                                                  input.BsTextBoxEX1.Text = "   "
                                                  input.BsButtonEX1.PerformClick()
                                                  stayedOpen = input.Visible
                                                  input.BsTextBoxEX1.Text = "  CODE-1234 "
                                                  input.BsButtonEX1.PerformClick()
                                              End Sub,
                                              Sub() form.BsButtonEX2.PerformClick())
                        Assert.True(stayedOpen)
                        ' Three modals must open in this order: the input dialog, the notice box
                        ' for the blank code, then the error box for the refused code.
                        Assert.Equal({GetType(App.Dialogs.InputDialog), GetType(BSCGV.DBoxTS), GetType(BSCGV.DBoxERR)}, boxes.Select(Function(b) b.GetType()).ToArray())
                        Assert.True(boxes(1).IsDisposed)
                        Assert.Equal(StringTable.cnk(11616), CType(boxes(2), BSCGV.DBoxERR).MessageLabel.Text)
                        ' The stored code has lost its surrounding spaces. It replaces any code
                        ' written earlier under this key, such as the one from the CheckUnlock
                        ' test.
                        Assert.Equal("CODE-1234", StoredCode())
                        ' Storing a code does not unlock: the flag stays False after the refusal.
                        Assert.False(u.LicenseManager.T_IsAvailable)

                        ' 在线注册: the service has no paid order for this machine.
                        boxes = Answering(Sub(modal) modal.Close(), Sub() form.BsButtonEX1.PerformClick())
                        ' Online registration opens exactly one modal, an error box with this
                        ' table message.
                        Assert.Equal(StringTable.cnk(11564), CType(Assert.Single(boxes), BSCGV.DBoxERR).MessageLabel.Text)
                        Assert.False(u.LicenseManager.T_IsAvailable)
                    End Using
                End Sub)
    End Sub

    <Fact>
    Public Sub MatrixToBitmapGivesOnePixelPerCell()
        ' ZXing's BitMatrix takes width then height, so this matrix is 3 columns by 2 rows, and
        ' its indexer takes x then y.
        Dim matrix As New ZXing.Common.BitMatrix(3, 2)
        matrix(0, 0) = True
        matrix(2, 1) = True
        Dim bitmap = BarcodeApp.BarcodeForm.MatrixToBitmap(matrix)
        ' A 3 by 2 matrix must give a 3 by 2 bitmap, one pixel for each cell.
        Assert.Equal(New Size(3, 2), bitmap.Size)
        For x As Integer = 0 To 2
            For y As Integer = 0 To 1
                ' The colours are compared as ARGB values because GetPixel returns an unnamed
                ' Color. Color equality would also compare the named state of Color.Black and
                ' fail.
                Assert.Equal(If(matrix(x, y), Color.Black, Color.White).ToArgb(), bitmap.GetPixel(x, y).ToArgb())
            Next
        Next
    End Sub

    <Fact>
    Public Sub BarcodeFormDrawsItsContentAndKeepsPollingWhileRefused()
        RunOnUi(Sub()
                    Using form As New BarcodeApp.BarcodeForm("weixin://pay/order-42", "order-42")
                        form.Show()
                        ' The drawn image is decoded back with ZXing, so the test checks the
                        ' content itself and not only that some image was set.
                        Dim decoded = New ZXing.BarcodeReader().Decode(CType(form.txtImg.Image, Bitmap))
                        Assert.Equal("weixin://pay/order-42", decoded.Text)
                        ' The UI thread keeps pumping messages for 2.5 seconds so the form's timer
                        ' can run meanwhile. The test expects that afterwards the timer is still
                        ' enabled and the form still shown.
                        Dim deadline = Date.Now.AddSeconds(2.5)
                        PumpUntil(Function() Date.Now > deadline)
                        Assert.True(form.Timer1.Enabled)
                        Assert.True(form.Visible)
                    End Using
                End Sub)
    End Sub
End Class
