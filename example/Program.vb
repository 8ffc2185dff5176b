' A host program for cctProgress: cctProgressExample <MaxValue> <ActValue> [strUnit] [FormatString] [MinValue]
Module Program
    Sub Main(args As String())
        Dim maxValue = CDbl(args(0))
        Dim actValue = CDbl(args(1))
        Dim minValue = If(args.Length > 4, CDbl(args(4)), 0)
        Dim progress As New cctProgress With {.Location = New Point(10, 10)}
        Dim host As New Form With {.Text = "cctProgress", .ClientSize = progress.Size + New Size(20, 20)}
        host.Controls.Add(progress)
        progress.BackColor_Base = Color.LightYellow
        progress.FormatString = If(args.Length > 3, args(3), "0")
        ' MinValue goes before MaxValue, which applies it.
        progress.MinValue = minValue
        progress.strUnit = If(args.Length > 2, args(2), "%")
        progress.MaxValue = maxValue
        ' Once the form is shown, the value moves on the UI thread as a busy calling program moves it.
        AddHandler host.Shown,
            Sub()
                For stepIndex = 1 To 40
                    progress.ActValue = minValue + (actValue - minValue) * stepIndex / 40
                    Threading.Thread.Sleep(25)
                Next
            End Sub
        Application.Run(host)
    End Sub
End Module
