' Shows a QR code built from the content passed to the constructor, then polls the order on each
' timer tick. Polling stops once the order reports a matching payment status and a non-empty
' activation code; the code is then stored in an INI entry and the registry, and the form closes.
' The constructor must set both fields before Load runs, because Load encodes the stored content.
Namespace BarcodeApp
Class BarcodeForm

    Dim msg As String = ""
    Dim orderCode As String = ""

    Public Sub New(ByVal qrContent As String, ByVal orderNo As String)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        msg = qrContent
        orderCode = orderNo
    End Sub

    ''' <summary>
    ''' Renders the QR at the picture box's current size, and starts polling only after the image is
    ''' set.
    ''' </summary>
    Private Sub AsyncData(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '显示二维码
        txtImg.Image = Encode(msg, txtImg.Width, txtImg.Height)
        Timer1.Start()
    End Sub


    Private Function Encode(ByVal contents As String, Optional ByVal width As Integer = 200, _
       Optional ByVal height As Integer = 200) As Bitmap
        Dim bm As Bitmap
        Dim writer As New ZXing.MultiFormatWriter()
        Dim matrix As ZXing.Common.BitMatrix = _
            writer.encode(contents, ZXing.BarcodeFormat.QR_CODE, width, height)
        bm = MatrixToBitmap(matrix)
        Return bm
    End Function

    Public Shared Function MatrixToBitmap(ByVal matrix As ZXing.Common.BitMatrix) As _
            System.Drawing.Bitmap
        ' The size is read from the matrix, so the bitmap matches whatever dimensions the writer
        ' returned.
        Dim width As Integer = matrix.Width
        Dim height As Integer = matrix.Height
        Dim bmp As Bitmap = _
            New Bitmap(width, height, System.Drawing.Imaging. _
                           PixelFormat.Format32bppArgb)
        For x As Integer = 0 To width - 1
            For y As Integer = 0 To height - 1
                ' Set modules become opaque black and all others opaque white. SetPixel runs once
                ' per pixel, so a 200x200 matrix makes 40,000 calls.
                bmp.SetPixel( _
                        x, _
                        y, _
                        If( _
                            matrix(x, y), _
                            ColorTranslator.FromHtml("0xFF000000"), _
                            ColorTranslator.FromHtml("0xFFFFFFFF")))
            Next
        Next
        Return bmp
    End Function

    Private Sub GetStatus(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Dim ach As New Orders.PaymentOrder
        ach.DingDanHao = orderCode
        ' The returned record replaces ach, so the checks below read the result of this call.
        ach = Licensing.LicenseReader.ParseOrderRecord(ach, ach)
        '判断服务端支付状态并检测激活码
        If ach.ZhiFuZhuangTai = ah.StringTable.cnk(11534) And ach.ActivationCode <> "" Then
            ' Stopped before the writes so that no later tick repeats them.
            Timer1.Stop()
            BSCGV.BSini.WriteINI(ah.StringTable.cnk(6708), ah.StringTable.cnk(6724), ach.ActivationCode)
            BSCGV.BSini.SetRegEditCDK(ach.ActivationCode)
            Me.Close()
        End If
    End Sub


    Private Sub BarcodeForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stops polling if the window is closed before payment completes.
        Timer1.Stop()
    End Sub
End Class
End Namespace
