' Runs a license purchase and activation flow inside a form that hosts a WebBrowser. On load a
' text box gets an MD5 hash of the first non-empty LicenseManager.IsAvailableArray entry joined
' with a fixed string, and a one-shot timer then reads a product code, closing the form if none
' comes back. The buy button creates a PaymentOrder, fills fields of the browser page and submits
' a page form on BackgroundWorker2. Its completion starts Timer2, which polls the page for QR data
' to show in BarcodeForm. Two other buttons store an activation code in INI and registry, then
' recheck LicenseManager.CheckUnlock.
Imports ah
Imports ai
Imports u
Imports Orders
Imports Licensing
Imports DialogAutomation
Imports App.Dialogs
Imports BarcodeApp
Imports ExcelTableMerge.Resources

Namespace ad
<System.Runtime.InteropServices.ComVisible(True)>
<System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")>
Friend Class OrderForm
    ''' <summary>
    ''' Result of LicenseReader.ReadProductCode; shown in Label3, whose numeric value later becomes
    ''' the order amount.
    ''' </summary>
    Dim 许可码返回 As String = ""
    ''' <summary>
    ''' Page form captured on the UI thread in 注册表格 and submitted later by 后台提交.
    ''' </summary>
    Dim 注册诮求结果 As HtmlElement
    ''' <summary>
    ''' Timer2 tick count since the last submission; polling gives up at 200.
    ''' </summary>
    Dim 下一次启动时间 As Long = 0
    ''' <summary>
    ''' Order number from 谷歌云服务器, handed to BarcodeForm together with the QR data.
    ''' </summary>
    Dim 验证码网址 As String = ""

    ''' <summary>
    ''' RunStartup and InitializeRuntime run before InitializeComponent, so they execute before any
    ''' control exists.
    ''' </summary>
    Public Sub New()
        RunStartup()
        InitializeRuntime(Me)
        InitializeComponent()
    End Sub

    Friend Shared Sub RunStartup()
        Bootstrapper.cpu()
    End Sub

    ''' <summary>
    ''' Timer1 starts here, but its Tick cannot run until Load returns, so the hash is already in
    ''' BsTextBoxEX1 by then; it stays unchanged if every array entry is empty.
    ''' </summary>
    Private Sub OrderForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Timer1.Start()
        For 循环索引 As Integer = 0 To LicenseManager.IsAvailableArray.Length - 1
            If LicenseManager.IsAvailableArray(循环索引) <> "" Then
                Me.BsTextBoxEX1.Text = BSCGV.BSMD5.Getstrmd5(LicenseManager.IsAvailableArray(循环索引) & StringTable.cnk(6738))
                Exit For
            End If
        Next
    End Sub

    Private Sub 许可码定时器(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping first keeps the tick from repeating while the modal error dialog pumps
        ' messages.
        Me.Timer1.Stop()
        Me.WebBrowser1.Document.Write(ResourceStrings.GetResourceString())
        许可码返回 = LicenseReader.ReadProductCode(New PaymentOrder(), New PaymentOrder())
        ' An empty code means the form cannot take an order, so it closes after the error.
        If 许可码返回 = "" Then
            Dim dbtm As New BSCGV.DBoxERR(StringTable.cnk(11142), StringTable.cnk(11154))
            dbtm.ShowDialog()
            Me.Close()
        Else
            Me.BsButton1.Enabled = True
            Me.Label3.Text = 许可码返回
        End If
    End Sub

    ''' <summary>
    ''' Keeps Label4 overlapping Label3's right edge by 20 pixels: Left 100 and Width 60 put Label4
    ''' at 140.
    ''' </summary>
    Private Sub 验证代码定时器(sender As Object, e As EventArgs) Handles Label3.Resize
        Me.Label4.Left = Me.Label3.Left + Me.Label3.Width - 20
    End Sub

    ''' <summary>
    ''' Builds and registers an order for the given amount; returns its number only when
    ''' LicenseReader.IsLicenseValid accepts it, otherwise "".
    ''' </summary>
    Private Function 谷歌云服务器(ByVal 当前值 As Decimal) As String
        Dim rNum As New Random()
        ' Random.Next excludes its upper bound, so the suffix is always four digits, 1000 to 9998,
        ' after the formatted timestamp.
        Dim 订单号 As String = Format(Now, StringTable.cnk(11176)) & rNum.Next(1000, 9999).ToString()
        Dim 订单 As New PaymentOrder()
        订单.ChuangJianRiQi = CDate(Format(Now, StringTable.cnk(1432)))
        订单.DingDanHao = 订单号
        订单.YingJianMa = 注册列表()
        订单.ActivationCode = ""
        订单.ZhiFuXiangMu = StringTable.cnk(11208)
        订单.PaymentAmount = 当前值.ToString()
        订单.ActualAmount = ""
        订单.ZhiFuZhuangTai = StringTable.cnk(11220)
        订单.PaymentDate = CDate(Format(Now, StringTable.cnk(1432)))
        订单.Remark = ""
        ' The same order object is passed as both arguments.
        If LicenseReader.IsLicenseValid(订单, 订单) Then
            Return 订单号
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Same hash as in OrderForm_Load; returns Nothing when no entry is non-empty.
    ''' </summary>
    Private Function 注册列表() As String
        Dim 结果 As String = Nothing
        For KS As Integer = 0 To LicenseManager.IsAvailableArray.Length - 1
            If LicenseManager.IsAvailableArray(KS) <> "" Then
                结果 = BSCGV.BSMD5.Getstrmd5(LicenseManager.IsAvailableArray(KS) & StringTable.cnk(6738))
                Exit For
            End If
        Next
        Return 结果
    End Function

    Private Sub 注册表格(sender As Object, e As EventArgs) Handles BsButton1.Click
        ' An already unlocked license stops the purchase before any order is created.
        If LicenseManager.CheckUnlock() Then
            Dim dbts2 As New BSCGV.DBoxTS(StringTable.cnk(6750), StringTable.cnk(11230))
            dbts2.ShowDialog()
            Return
        End If

        Me.WebBrowser1.Document.Write(ResourceStrings.GetResourceString())
        ' Val reads the leading number, so "12.5x" gives 12.5 and text with no leading digits
        ' gives 0.
        Dim 当前值 As Decimal = CDec(Val(Me.Label3.Text))
        验证码网址 = 谷歌云服务器(当前值)
        ' The order is requested before the amount is checked; an empty order number and a
        ' non-positive amount show the same message.
        If 验证码网址.Trim() = "" Then
            Dim dbts1 As New BSCGV.DBoxTS(StringTable.cnk(6750), StringTable.cnk(11246))
            dbts1.ShowDialog()
        ElseIf 当前值 <= 0 Then
            Dim dbts1 As New BSCGV.DBoxTS(StringTable.cnk(6750), StringTable.cnk(11246))
            dbts1.ShowDialog()
        Else
            ' Fills four page elements with the order number, the amount and fixed strings, then
            ' picks the form to submit.
            Dim 文档 As HtmlDocument = Me.WebBrowser1.Document
            文档.GetElementById(StringTable.cnk(11272)).InnerText = 验证码网址.Trim()
            文档.GetElementById(StringTable.cnk(11306)).InnerText = StringTable.cnk(11330)
            文档.GetElementById(StringTable.cnk(11350)).InnerText = 当前值.ToString()
            文档.GetElementById(StringTable.cnk(11378)).InnerText = StringTable.cnk(11396)
            注册诮求结果 = 文档.Forms(StringTable.cnk(11424))
            ' Calling RunWorkerAsync again while busy would throw, and the disabled button blocks
            ' a second order until polling ends.
            If Not Me.BackgroundWorker2.IsBusy Then
                Me.BsButton1.Enabled = False
                Me.BackgroundWorker2.RunWorkerAsync() '启动 BackgroundWorker
            End If
        End If
    End Sub

    Private Sub 后台提交(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        注册诮求结果.InvokeMember(StringTable.cnk(11448))
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the submit call, restarting polling with a zero count.
    ''' </summary>
    Private Sub 注册完成(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Me.Timer2.Start()
        Me.下一次启动时间 = 0
    End Sub

#Region "定时器触发生成"
    ''' <summary>
    ''' Any exception while reading, such as a missing element, is swallowed so the next tick
    ''' retries.
    ''' </summary>
    Private Sub 永久秒(sender As Object, e As EventArgs) Handles Timer2.Tick
        下一次启动时间 += 1
        Try
            Dim 二维码 As String = ""
            二维码 = Me.WebBrowser1.Document.GetElementById(StringTable.cnk(11464)).GetAttribute(StringTable.cnk(11484))
            If 二维码 IsNot Nothing Then
                If 二维码 <> "" Then
                    ' Disabled before the modal dialog so no further tick opens a second
                    ' BarcodeForm.
                    Me.Timer2.Enabled = False
                    Me.Focus()
                    Dim 条码窗体 As New BarcodeForm(二维码, 验证码网址)
                    条码窗体.ShowDialog()
                    If LicenseManager.CheckUnlock() Then
                        Dim dbok As New BSCGV.DBoxOK(StringTable.cnk(10068), StringTable.cnk(11498))
                        dbok.ShowDialog()
                    End If
                    Me.BsButton1.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try

        ' After 200 ticks without QR data, polling stops with a message and the button is usable
        ' again.
        If 下一次启动时间 >= 200 Then
            Me.Timer2.Stop()
            Dim dbts1 As New BSCGV.DBoxTS(StringTable.cnk(6750), StringTable.cnk(11512))
            dbts1.ShowDialog()
            Me.BsButton1.Enabled = True
        End If
    End Sub

#End Region

#Region "窗体融合"

    ''' <summary>
    ''' Stopping Timer2 keeps ticks from reading the browser while the form closes.
    ''' </summary>
    Private Sub 窗体关闭(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.BackgroundWorker2.CancelAsync()
        Me.Timer2.Stop()
    End Sub
    Private Sub 友情链接(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(StringTable.cnk(6786))
    End Sub

    ''' <summary>
    ''' A typed code is trimmed and stored in INI and registry before CheckUnlock decides which
    ''' dialog appears; a cancelled input stores nothing.
    ''' </summary>
    Private Sub 购买(sender As Object, e As EventArgs) Handles BsButtonEX2.Click
        If LicenseManager.CheckUnlock() Then
            Dim dbts2 As New BSCGV.DBoxTS(StringTable.cnk(6750), StringTable.cnk(11230))
            dbts2.ShowDialog()
            Return
        End If

        Dim a As New DialogRecord()
        a.DuiHuaKuangMingCheng = StringTable.cnk(11584)
        Dim 输入框 As New InputDialog(a)
        If 输入框.ShowDialog() = Windows.Forms.DialogResult.OK Then
            BSCGV.BSini.WriteINI(StringTable.cnk(6708), StringTable.cnk(6724), a.FanHuiCanShu1.Trim())
            BSCGV.BSini.SetRegEditCDK(a.FanHuiCanShu1.Trim())
            If LicenseManager.CheckUnlock() Then
                Dim dbok As New BSCGV.DBoxOK(StringTable.cnk(10068), StringTable.cnk(11602))
                dbok.ShowDialog()
            Else
                Dim dbtm As New BSCGV.DBoxERR(StringTable.cnk(11142), StringTable.cnk(11616))
                dbtm.ShowDialog()
            End If
        End If
    End Sub

    '点击事件
    Private Sub 在线注册(sender As Object, e As EventArgs) Handles BsButtonEX1.Click
        If LicenseManager.CheckUnlock() Then
            Dim dbts2 As New BSCGV.DBoxTS(StringTable.cnk(6750), StringTable.cnk(11230))
            dbts2.ShowDialog()
            Return
        End If

        ' The lookup is keyed by the hash in BsTextBoxEX1, and the parsed order replaces the local
        ' one.
        Dim 订单 As New PaymentOrder()
        订单.YingJianMa = Me.BsTextBoxEX1.Text
        订单 = LicenseReader.ParseOrderRecords(订单, 订单)
        ' The code is stored only when the status matches the paid value and an activation code is
        ' present; otherwise the same error shows.
        If 订单.ZhiFuZhuangTai = StringTable.cnk(11534) And 订单.ActivationCode <> "" Then
            BSCGV.BSini.WriteINI(StringTable.cnk(6708), StringTable.cnk(6724), 订单.ActivationCode)
            BSCGV.BSini.SetRegEditCDK(订单.ActivationCode)
            If LicenseManager.CheckUnlock() Then
                Dim dbok As New BSCGV.DBoxOK(StringTable.cnk(10068), StringTable.cnk(11544))
                dbok.ShowDialog()
            Else
                Dim dbtm As New BSCGV.DBoxERR(StringTable.cnk(11142), StringTable.cnk(11564))
                dbtm.ShowDialog()
            End If
        Else
            Dim dbtm As New BSCGV.DBoxERR(StringTable.cnk(11142), StringTable.cnk(11564))
            dbtm.ShowDialog()
        End If
    End Sub

#End Region

End Class
End Namespace
