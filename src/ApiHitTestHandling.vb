Module ApiHitTestHandling

    ' Base on KB article 172136, "HOWTO 'Picks Up' Mouse 'Events', 
    ' and Routes them to Another Control
    Public Const WM_NCHITTEST As Integer = &H84

    Public Enum HitTestResult As Integer
        HTBORDER = 18
        HTBOTTOM = 15
        HTBOTTOMLEFT = 16
        HTBOTTOMRIGHT = 17
        HTCAPTION = 2
        HTCLIENT = 1
        HTERROR = -2
        HTGROWBOX = 4
        HTHSCROLL = 6
        HTLEFT = 10
        HTMAXBUTTON = 9
        HTMENU = 5
        HTMINBUTTON = 8
        HTNOWHERE = 0
        HTRIGHT = 11
        HTSYSMENU = 3
        HTTOP = 12
        HTTOPLEFT = 13
        HTTOPRIGHT = 14
        HTVSCROLL = 7
        HTTRANSPARENT = -1
        HTOBJECT = 19
        HTCLOSE = 20
        HTHELP = 21
    End Enum

    ''' <summary>
    ''' Acts only on WM_NCHITTEST. The cursor position in LParam is in screen coordinates and is
    ''' converted to client coordinates before the test, so CaptionRectangle must be given in client
    ''' coordinates.
    ''' </summary>
    Public Sub FakeCaptionForCaptionlessWindow( _
        ByVal fParent As Form, _
        ByRef m As Message, _
        ByVal CaptionRectangle As Rectangle)
        '' 此函式將會傳入所有 Form 的訊息，必須過濾出我們說要取參數的項目
        '' 詳情參考 KB904797 "INFO: Define Window Regions that Support Resizing to ease the pain in VS .NET"
        '   的說明 (Currently, only works for soft maximized windows)
        If Not (m.Msg = WM_NCHITTEST) Then Return

        '' m.LParam 的低 32 位元取得 Mouse 的座標 (叫做 Client Coordinates).
        '' 注意到 Client Coordinates 號稱是指相對於 Screen 的座標，不會相對於 Form.
        ' Shifting the low 32 bits up and back keeps a negative y, and does not overflow in a 64-bit
        ' process, where the position is not sign-extended.
        Dim CursorLocation As New System.Drawing.Point(CInt((m.LParam.ToInt64() << 32) >> 32))

        '' PointToClient 可以把 Client Coordinates 轉為 Form (Window) Coordinates.
        '' 關於 Coodinates 的更多資料，請見
        '   ForceVB.com: Cruising Down Graphics Street: Keeping Your Bearings with Coordinates
        '   http://www.codeproject.com/gdi/GraphicsWithVB_Pt2.asp
        CursorLocation = fParent.PointToClient(CursorLocation)

        '' 檢查此座標是否在 Caption Rectangle 內，若有表示滑鼠應為於 Caption (Title Bar) 上，讓作業系統以為我們的 Form 是有上去的。
        '' 反之則當作沒事。
        If CaptionRectangle.Contains(CursorLocation) Then
            ' Reporting HTCAPTION makes Windows move the window when the user drags inside the
            ' rectangle.
            m.Result = New IntPtr(HitTestResult.HTCAPTION)
        Else
            ' Every other point is reported as HTCLIENT, so this handler never reports a border or
            ' resize area.
            m.Result = New IntPtr(HitTestResult.HTCLIENT)
        End If

        '' 你可以看到只若有導向系統我們的滑鼠是在 Caption之上，作業系統就可以正確的做這個自動偵錯方塊的功能了。
    End Sub
End Module
