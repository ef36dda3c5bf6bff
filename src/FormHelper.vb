''' <summary>
''' 窗体的公用外观与位置设置
''' </summary>
Module FormHelper
    ''' <summary>
    ''' 统一字体：各窗体的控件都用微软雅黑，窗体本身也用它，字号不变。
    ''' </summary>
    Public Sub ApplyStyle(form As Form)
        ' Only the font family changes, because size and style are copied from the current font.
        form.Font = New Font("微软雅黑", form.Font.Size, form.Font.Style)
    End Sub

    ''' <summary>
    ''' 窗体置中到所在屏幕的工作区
    ''' </summary>
    Public Sub CenterForm(form As Form)
        Dim area As Rectangle = Screen.FromControl(form).WorkingArea
        ' Integer division centers the form in the work area: Left 0, width 1920 and a form 800
        ' wide give x = 560.
        form.Location = New Point(area.Left + (area.Width - form.Width) \ 2, area.Top + (area.Height - form.Height) \ 2)
    End Sub

    ''' <summary>
    ''' 窗口初始化：统一外观并置中
    ''' </summary>
    Public Sub InitializeForm(form As Form)
        ApplyStyle(form)
        CenterForm(form)
    End Sub

    ''' <summary>
    ''' 窗体大小铺满所在屏幕的工作区
    ''' </summary>
    Public Sub SetFormSize(form As Form)
        ' The work area excludes the taskbar, so the form fills the screen without covering it.
        form.Bounds = Screen.FromControl(form).WorkingArea
    End Sub
End Module
