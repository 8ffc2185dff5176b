'*************************************************************************************************
'
'   ファイル名  ： cctProgress.vb
'
'   機能概要　　： 進捗状況表示コントロール
'
'   更新履歴    ： 2011.02.01  新規作成
'
'*************************************************************************************************
Public Class cctProgress
    '** プライベート変数
    Private m_strUnit As String = "%"           '単位
    ''' <summary>
    ''' Format pattern applied to every number the control displays; the default "0" shows whole
    ''' numbers, so 12.7 appears as 13.
    ''' </summary>
    Private m_strFormat As String = "0"         '書式
    Private m_dblMinimam As Double = 0          '最低
    ''' <summary>
    ''' Stays 0 until MaxValue is set, and any value that is not above 0 keeps the control in its
    ''' error state, so the bar is never updated.
    ''' </summary>
    Private m_dblMaximam As Double = 0          '最大
    '*************************************************************************************************
    '   機能概要　　：　リサイズ処理
    '
    '   更新履歴       ： 2011.02.01  新規作成
    '
    '*************************************************************************************************
    Private Sub cctProgress_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Re-lays out the labels on every size change so the maximum label stays against the right
        ' edge and the progress label fills the gap.
        msub_setResize()
    End Sub
    '*************************************************************************************************
    '   機能概要　　：　各部品のバックカラーの設定
    '
    '   引き数　　　： color
    '
    '   更新履歴      ： 2011.02.01  新規作成
    '
    '*************************************************************************************************
    Public WriteOnly Property BackColor_Base() As Drawing.Color
        Set(ByVal value As Drawing.Color)
            Me.BackColor = value
            ' The labels are made transparent so the new base colour shows through behind their
            ' text.
            lblMaximum.BackColor = Drawing.Color.Transparent
            lblMinimum.BackColor = Drawing.Color.Transparent
            lblProgress.BackColor = Drawing.Color.Transparent
        End Set

    End Property
    '*************************************************************************************************
    '   機能概要　　：　単位の設定
    '
    '   引き数　　　： strUnit - 単位
    '                  "%" の場合、最大値を 100 とし、現在値は％で表示
    '                  その他の場合は 文字列を末尾につけて  "0 / 1,234" のように表示
    '
    '   更新履歴      ： 2011.02.01  新規作成
    '
    '*************************************************************************************************
    Public WriteOnly Property strUnit() As String
        Set(ByVal value As String)
            ' Re-runs the range setup so the maximum and minimum labels are rebuilt with the new
            ' unit.
            m_strUnit = value
            '再計算
            msub_setMaxValue()
        End Set
    End Property
    '*************************************************************************************************
    '   機能概要　　：　書式化文字列
    '
    '   引き数　　　： strFormat - 書式設定
    '
    '   更新履歴      ： 2011.02.01  新規作成
    '
    '*************************************************************************************************
    Public WriteOnly Property FormatString() As String
        Set(ByVal value As String)
            ' The new pattern reaches the minimum and maximum labels only on the next MaxValue or
            ' strUnit set; the progress text uses it on the next ActValue.
            m_strFormat = value
        End Set
    End Property
    '*************************************************************************************************
    '   機能概要　　：　最大値の設定
    '
    '   引き数　　　：　dblMaxValue - 最大値
    '
    '   更新履歴      ： 2011.02.01  新規作成
    '
    '*************************************************************************************************
    Public WriteOnly Property MaxValue() As Double
        Set(ByVal value As Double)
            ' Applies the new maximum to the bar and labels at once, along with the minimum stored
            ' so far.
            m_dblMaximam = value
            '再計算
            msub_setMaxValue()
        End Set
    End Property
    '*************************************************************************************************
    '   機能概要　　：　最小値の設定
    '
    '   引き数　　　： dblMinValue - 最小値
    '
    '   更新履歴      ： 2011.02.01  新規作成
    '
    '*************************************************************************************************
    Public WriteOnly Property MinValue() As Double
        Set(ByVal value As Double)
            ' Nothing is redrawn here, so set MinValue before MaxValue or strUnit for it to reach
            ' the bar and label.
            m_dblMinimam = value
        End Set
    End Property
    '*************************************************************************************************
    '   機能概要　　：　現在値の設定
    '
    '   引き数　　　： dblActValue - 現在値
    '
    '   更新履歴      ： 2011.02.01  新規作成
    '
    '*************************************************************************************************
    Public WriteOnly Property ActValue() As Double
        Set(ByVal value As Double)
            ' Without a positive maximum, the bar is left alone and only the error label reports
            ' the value.
            If m_dblMaximam > 0 Then
                ' CInt rounds to the nearest integer, so the result must lie within the bar's
                ' Minimum and Maximum; otherwise the ProgressBar rejects it.
                ProgressBar1.Value = CInt(value)
                ' With "%", the text reads like "42 %". Any other unit gives "42 / 1,234 kg",
                ' reusing the maximum label, which already carries the unit.
                If m_strUnit = "%" Then
                    lblProgress.Text = Format(value, m_strFormat) & " " & m_strUnit
                Else
                    lblProgress.Text = Format(value, m_strFormat) & " / " & lblMaximum.Text
                End If
                ' Forces an immediate repaint so progress shows even while the caller keeps the UI
                ' thread busy.
                Me.Refresh()
            Else
                lblError.Text = "進捗判定不能　( 設定値： " & Format(value, m_strFormat) & " " & m_strUnit & " )"
                lblError.Refresh()
            End If
        End Set
    End Property
    '*************************************************************************************************
    '   機能概要　　：　リサイズ時の処理
    '
    '   引き数　　: なし
    '
    '   更新履歴      ： 2011.02.01  新規作成
    '
    '*************************************************************************************************
    Private Sub msub_setResize()

        '各ラベル
        lblMaximum.Height = 12
        '最大値の位置
        lblMaximum.Left = Me.Width - lblMaximum.Width
        '現在値の位置
        lblProgress.Left = lblMinimum.Width
        ' The progress label takes the width left between the two end labels. For example, width
        ' 300 with labels 50 and 60 leaves 190.
        lblProgress.Width = Me.Width - lblMinimum.Width - lblMaximum.Width
        '各ラベルの背景を透過に
        lblMaximum.BackColor = Drawing.Color.Transparent
        lblMinimum.BackColor = Drawing.Color.Transparent
        lblProgress.BackColor = Drawing.Color.Transparent
    End Sub
    '*************************************************************************************************
    '   機能概要　　：　最大値に至る各部品にかかわる処理
    '
    '   引き数　　: なし
    '
    '   更新履歴      ： 2011.02.01  新規作成
    '
    '*************************************************************************************************
    Private Sub msub_setMaxValue()
        ' A maximum of 0 or below cannot form a range, so the error overlay is shown instead of
        ' the bar settings.
        If m_dblMaximam > 0 Then
            lblError.Visible = False
            'プログレスバー
            ProgressBar1.Maximum = CInt(m_dblMaximam)
            '最大値
            lblMaximum.Text = Format(m_dblMaximam, m_strFormat) & " " & m_strUnit
            'リサイズに伴う処理
            msub_setResize()

            ' The minimum is applied only here, after the maximum, using whatever MinValue last
            ' stored.
            ProgressBar1.Minimum = CInt(m_dblMinimam)
            lblMinimum.Text = Format(m_dblMinimam, m_strFormat) & " " & m_strUnit
        Else
            ' The error label is stretched over the whole control so it hides the bar and the
            ' other labels.
            lblError.Top = 0
            lblError.Left = 0
            lblError.Width = Me.Width
            lblError.Height = Me.Height
            lblError.Text = "判定不能"
            lblError.Visible = True
        End If
        'リサイズに伴う処理
        msub_setResize()
    End Sub
End Class
