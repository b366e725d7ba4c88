' A Windows Forms calculator in which the user enters a circumference L or a diameter D plus a
' value h. Pressing Enter in the L or D box converts one into the other, and Button1 derives
' several lengths and an angle from D and h. The three input boxes are stored in an XML config,
' read when the form loads and written when it closes. Button2 saves the screen area under the
' form as a PNG, and Button3 opens a help file.
#Region " Imports "

Imports System.Drawing.Imaging

#End Region

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the raw text of the L, D and h boxes under string keys; load_keys fills it at load and
    ''' save_keys writes it at closing.
    ''' </summary>
    Public myConfig As New XMLConfig

    '-------------------------------------------------
    ' Captures an snapshot of the screen
    '-------------------------------------------------
    Private Declare Function CreateDC Lib "gdi32" Alias "CreateDCA" _
    (ByVal lpDriverName As String, ByVal lpDeviceName As _
    String, ByVal lpOutput As String, ByVal lpInitData As String) As Int32
    Private Declare Function CreateCompatibleDC Lib "GDI32" _
            (ByVal hDC As Integer) As Integer
    Private Declare Function CreateCompatibleBitmap Lib "GDI32" _
            (ByVal hDC As Integer, ByVal nWidth As Integer, _
            ByVal nHeight As Integer) As Integer

    Private Declare Function GetDeviceCaps Lib "gdi32" _
            (ByVal hdc As Int32, ByVal nIndex As Int32) As Int32
    Private Declare Function SelectObject Lib "GDI32" _
            (ByVal hDC As Integer, ByVal hObject As Integer) As Integer
    Private Declare Function BitBlt Lib "GDI32" (ByVal desthDC As Integer, _
            ByVal destX As Integer, _
            ByVal destY As Integer, _
            ByVal destW As Integer, _
            ByVal destH As Integer, _
            ByVal srchDC As Integer, _
            ByVal srcX As Integer, _
            ByVal srcY As Integer, _
            ByVal op As Integer) As Integer


    '-------------------------------------------------
    ' Declaration of various functions to clean up our
    ' DC, to avoid memory leaks.
    '-------------------------------------------------
    Private Declare Function DeleteDC Lib "GDI32" _
            (ByVal hDC As Integer) As Integer
    Private Declare Function DeleteObject Lib "GDI32" _
            (ByVal hObj As Integer) As Integer

    '-------------------------------------------------
    ' Height and width of the form, retrieved
    ' when the screen is captured.
    '-------------------------------------------------
    Private FW As Integer
    Private FH As Integer

    Dim oBackground As Bitmap

    ''' <summary>
    ''' An en-US format with user overrides off, so "12.5" parses as twelve and a half and results
    ''' print with "." whatever the machine's regional settings; every parse and display of these
    ''' values uses it.
    ''' </summary>
    Dim nfi As Globalization.NumberFormatInfo = New Globalization.CultureInfo("en-US", False).NumberFormat

    ''' <summary>
    ''' Working values shared by the click and KeyDown handlers; Button1 re-reads D from its box, so
    ''' a value left here by a KeyDown handler is not reused.
    ''' </summary>
    Dim L, D, h, Lxx, L3L4, L12 As Double
    Dim b, x, a As Double
    Dim gamma, fi, liamda As Double
    Dim y, z, Lb, Lo As Double

    ''' <summary>
    ''' BitBlt raster operation that copies source pixels to the destination unchanged.
    ''' </summary>
    Const SRCCOPY As Int32 = &HCC0020

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CaptureScreen()
    End Sub

    ''' <summary>
    ''' Copies the screen rectangle under the form into a memory bitmap, wraps it as a managed
    ''' Bitmap, then writes it to a time-stamped PNG in the startup folder.
    ''' </summary>
    Friend Sub CaptureScreen()
        Dim szFileName As String
        Try
            Dim nSaveHDC As Integer
            Dim nMemHDC As Integer
            Dim nSaveBitmap As Integer
            Dim nOldBitmap As Integer

            'get a DC on the entire screen
            nSaveHDC = CreateDC("DISPLAY", "", "", "")

            'create a compatible DC
            nMemHDC = CreateCompatibleDC(nSaveHDC)

            'find the height and width of the current form
            FW = Me.Size.Width
            ' Size is the outer size of the form, so the capture includes its border and title
            ' bar, starting at the form's screen Location.
            FH = Me.Size.Height

            'create bitmap
            nSaveBitmap = CreateCompatibleBitmap(nSaveHDC, FW, FH)

            'select the compatible bitmap
            nOldBitmap = SelectObject(nMemHDC, nSaveBitmap)

            'bit block transfer into our compatible memory DC
            ' The screen is read at the form's position, so anything covering the window is
            ' captured too.
            BitBlt(nMemHDC, 0, 0, FW, FH, nSaveHDC, Me.Location.X, Me.Location.Y, SRCCOPY)

            'restore the old bitmap
            nSaveBitmap = SelectObject(nMemHDC, nOldBitmap)

            'clean up
            DeleteDC(nSaveHDC)
            DeleteDC(nMemHDC)

            'need to build a .NET bitmap from the bitmap handle
            If Not oBackground Is Nothing Then oBackground.Dispose()
            ' The GDI bitmap was deselected from the memory DC above, as FromHbitmap needs; it
            ' copies the pixels, so the handle can be deleted right after, and the previous
            ' capture is disposed first.
            oBackground = Image.FromHbitmap(New System.IntPtr(nSaveBitmap))

            'delete the bitmap when done
            DeleteObject(nSaveBitmap)
            ' Joins day, full month name, year, 24-hour hour, minute and second with underscores;
            ' two captures in the same second get the same name.
            szFileName = "Screen" + "_" + Format(Now(), "dd") + "_" + Format(Now, "MMMM") + "_" + Format(Now, "yyyy") + "_" + Format(Now(), "HH") + "_" + Format(Now(), "mm") + "_" + Format(Now(), "ss")
            oBackground.Save(System.Windows.Forms.Application.StartupPath & "\" & szFileName & ".png", System.Drawing.Imaging.ImageFormat.Png)
            MsgBox("Файл - копия экрана сохранен", MsgBoxStyle.OkOnly, "Создание экранной копии")


        Catch exc As Exception
            ' Any failure from the GDI calls, the conversion or the save is reported only by its
            ' message.
            MsgBox(exc.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Example with D=100 and h=0: Lxx=52.4, L3L4=104.7, L12=87, the angle A is about 44.87°, and
    ''' Lb is about 122.76 with Lo back at 87. Only parsing errors reach the Catch, because the Math
    ''' functions return NaN or Infinity rather than throwing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            D = Convert.ToDouble(TextBox_D.Text, nfi)
            h = Convert.ToDouble(TextBox_h.Text, nfi)

            '------ Все расстояния в мм!
            Lxx = 0.524 * D - h
            TextBox_Lxx.Text = Lxx.ToString(nfi)
            L3L4 = 1.047 * D + h
            TextBox_L3L4.Text = L3L4.ToString(nfi)
            L12 = 0.87 * D
            TextBox_L12.Text = L12.ToString(nfi)
            '------ Все углы в радианах!
            b = (2 * Math.PI / 3) + (2 * Math.PI * h / (Math.PI * D))
            x = (D * Math.Sin(b)) / (2 * Math.Sin((Math.PI - b) / 2))
            a = Math.Atan(x / L12)
            TextBox_A.Text = (a * 180 / Math.PI).ToString(nfi)

            gamma = (Math.PI / 2) - (b / 2)
            ' The Asin argument grows as h nears D/2 and yields NaN once it passes 1; with h=0 it
            ' is sin(gamma)=0.5, so fi is 150°.
            fi = Math.PI - Math.Asin((D / 2 * Math.Sin(gamma)) / (D / 2 - h))
            liamda = Math.PI - gamma - fi
            ' With h=0, liamda is 180°-30°-150°=0, so y and z are both zero.
            y = (Math.Sin(liamda) * (D / 2 - h)) / Math.Sin(gamma)
            z = y / Math.Sin(a)
            ' The hypotenuse over L12 and x, less twice z; for D=100 and h=0 this is
            ' √(87²+86.60²)≈122.76.
            Lb = Math.Sqrt(Math.Pow(L12, 2) + x ^ 2) - (2 * z)
            TextBox_Lb.Text = Lb.ToString(nfi)
            ' When z is zero, Lb·cos(a) equals L12 exactly, since cos(a)=L12/√(L12²+x²).
            Lo = Lb * Math.Cos(a)
            TextBox_Lo.Text = Lo.ToString(nfi)


        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load_keys()
    End Sub

    ''' <summary>
    ''' The text is saved as typed, even if it does not parse as a number.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        save_keys()
    End Sub

    ''' <summary>
    ''' Each key joins the product name, the form's Name and the box name with underscores. A write
    ''' failure is shown as a warning and does not stop the form from closing.
    ''' </summary>
    Friend Sub save_keys()
        myConfig(Application.ProductName + "_" + Me.Name + "_" + "TextBox_L") = TextBox_L.Text
        myConfig(Application.ProductName + "_" + Me.Name + "_" + "TextBox_D") = TextBox_D.Text
        myConfig(Application.ProductName + "_" + Me.Name + "_" + "TextBox_h") = TextBox_h.Text
        Try
            myConfig.SaveXML()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Невозможно записать cfg файл", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' The load and the key reads sit in separate Try blocks, so a failed load still tries the
    ''' reads; a read that throws leaves that box and any later boxes unchanged.
    ''' </summary>
    Friend Sub load_keys()
        Try
            myConfig.LoadXML()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Невозможно загрузить cfg файл", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
        Finally
        End Try
        Try
            TextBox_L.Text = myConfig(Application.ProductName + "_" + Me.Name + "_" + "TextBox_L")
            TextBox_D.Text = myConfig(Application.ProductName + "_" + Me.Name + "_" + "TextBox_D")
            TextBox_h.Text = myConfig(Application.ProductName + "_" + Me.Name + "_" + "TextBox_h")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Не найден ключ в cfg файле", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Only Enter does anything here. D = L/π, so L=314.159 fills D with about 100. Setting
    ''' TextBox_D.Text raises no KeyDown, so the two handlers do not call each other.
    ''' </summary>
    Private Sub TextBox_L_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_L.KeyDown
        Try


            Select Case e.KeyCode
                Case Windows.Forms.Keys.Enter
                    L = Convert.ToDouble(TextBox_L.Text, nfi)
                    D = L / Math.PI
                    TextBox_D.Text = D.ToString(nfi)
            End Select

        Catch exc As Exception
            MsgBox(exc.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The reverse of the L box: L = π·D, so D=100 gives about 314.159.
    ''' </summary>
    Private Sub TextBox_D_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_D.KeyDown
        Try


            Select Case e.KeyCode
                Case Windows.Forms.Keys.Enter
                    D = Convert.ToDouble(TextBox_D.Text, nfi)
                    L = Math.PI * D
                    TextBox_L.Text = L.ToString(nfi)
            End Select
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' If ShowHelp throws, the button is disabled for the rest of the session so the broken
            ' help file is not tried again.
            Help.ShowHelp(Me, Application.StartupPath & "\help.chm", HelpNavigator.Topic)
        Catch
            MsgBox("Файл справки отсутствует или поврежден", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Ошибка запуска справочной системы")
            Button3.Enabled = False
        End Try
    End Sub
End Class
