''' <summary>
''' Tests drive Form1 only through its controls. ShowForm points myConfig at a fresh temp copy of
''' Ixbevel.cfg before Show, so Load reads that file. Each test then sets text boxes, clicks the
''' button or presses Enter, and checks the resulting texts. The restart test reuses one cfg path,
''' so the second form loads what the first left on Close.
''' </summary>
Public Class Form1Tests
    ' Shows a Form1 whose settings file is a copy of the shipped Ixbevel.cfg, so its Load finds every key
    ' and shows no MessageBox.
    Private Shared Function ShowForm(Optional ByVal cfg As String = Nothing) As Form1
        If cfg Is Nothing Then
            ' A GUID name gives each form its own file, so tests never share saved settings.
            cfg = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".cfg")
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Ixbevel.cfg"), cfg)
        End If
        Dim form As New Form1
        form.myConfig.XMLPath = cfg
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub CalculationFillsTheSixOutputs()
        Dim form As Form1 = ShowForm()
        form.TextBox_D.Text = "100"
        form.TextBox_h.Text = "5"
        form.Button1.PerformClick()
        Assert.Equal({"47.4", "109.7", "87", "45.6488939867028", "108.503275935969", "75.8495820741831"},
                     {form.TextBox_Lxx.Text, form.TextBox_L3L4.Text, form.TextBox_L12.Text, form.TextBox_A.Text, form.TextBox_Lb.Text, form.TextBox_Lo.Text})
        form.Dispose()
    End Sub

    <Fact>
    Public Sub EnterInLFillsDAndEnterInDFillsL()
        Dim form As Form1 = ShowForm()
        ' OnKeyDown is protected, so reflection calls it to raise the text box's KeyDown as a real
        ' Enter press would.
        Dim onKeyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' This is 200π, so Enter in L must give D = L / π = 200; the reverse step turns D = 100
        ' into 100π.
        form.TextBox_L.Text = "628.3185307179586"
        onKeyDown.Invoke(form.TextBox_L, {New KeyEventArgs(Keys.Enter)})
        Assert.Equal("200", form.TextBox_D.Text)
        form.TextBox_D.Text = "100"
        onKeyDown.Invoke(form.TextBox_D, {New KeyEventArgs(Keys.Enter)})
        Assert.Equal("314.159265358979", form.TextBox_L.Text)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub InputsAreKeptAcrossARestart()
        Dim form As Form1 = ShowForm()
        Dim cfg As String = form.myConfig.XMLPath
        form.TextBox_L.Text = "314.159265358979"
        form.TextBox_D.Text = "100"
        form.TextBox_h.Text = "5"
        ' Close must leave the inputs in cfg, which the second ShowForm then loads back into the
        ' boxes.
        form.Close()
        Assert.Contains("<value>314.159265358979</value>", File.ReadAllText(cfg))
        form = ShowForm(cfg)
        Assert.Equal({"314.159265358979", "100", "5"}, {form.TextBox_L.Text, form.TextBox_D.Text, form.TextBox_h.Text})
        form.Dispose()
    End Sub
End Class
