''' <summary>
''' Builds an HTML page of image tags from a pattern typed into TextBox1, such as a prefix, a
''' bracketed numeric range and a suffix, and opens it. Button2_Click splits the text around "[",
''' "-" and "]", then loops from the start number to the end number. Each number is left-padded with
''' zeros to the width of the start text and placed between the prefix and the suffix. The page is
''' saved under a name built from the current date and minute, held in Module1's shared fields, and
''' then launched. The radio button handlers write the shared conversionType that picks the branch.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        '         This call is required by the Windows Form Designer.
        InitializeComponent()

        '         Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Writes the shared Module1 field that Button2_Click reads; value 1 selects the branch
        ' that builds and saves the page.
        conversionType = 1
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Value 2 selects a branch of Button2_Click whose body is empty, so a click then writes no
        ' file.
        conversionType = 2
    End Sub


    ''' <summary>
    ''' Only the conversionType = 1 branch builds a page, and conversionType starts at 1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        ' データ保存

        fileName = TimeString.Substring(3, 2)
        'Timeで時間を返してくるsubstring（３、２）で分部分を抽出
        dateText = DateString
        '年月日をString型で取得
        'fileName = 分 
        'dateText = 年月日

        ' =============
        If conversionType = 1 Then
            '解析テキストのコピー
            Dim address As String = TextBox1.Text
            ' Used below to take everything after "]" as the suffix of each image path.
            Dim addressLength As Integer = address.Length
            ' Only the first "[" and the first "]" count. IndexOf returns -1 when one is absent,
            ' and a later Substring then gets a negative length and throws, so the text needs a
            ' "[" before a "]".
            Dim openIndex As Integer = address.IndexOf("[")
            ' "["のポイント
            Dim closeIndex As Integer = address.IndexOf("]")
            ' "]"のポイント
            ' "["の開始終了コードと"]"終了コードの取得カウント
            Dim range As String = address.Substring(openIndex + 1, closeIndex - (openIndex + 1))
            ' With no dash in the range, dashIndex is -1 and the Substring that builds startText
            ' throws.
            Dim dashIndex As Integer = range.IndexOf("-")
            Dim rangeLength As Integer = range.Length
            ''-''の場所の取得
            Dim startText As String = range.Substring(0, dashIndex)
            ' Takes everything after the first dash; for "01-10", rangeLength 5 and dashIndex 2
            ' give Substring(3, 2) = "10".
            Dim endText As String = range.Substring(dashIndex + 1, rangeLength - (dashIndex + 1))
            'Value形式Sdtring型で変換実数になる
            ' Implicit conversion turns "01" into 1, and text that is not a number throws.
            ' Example: "[01-10]" gives number = 1 and endNumber = 10.
            Dim number As Integer = startText
            Dim endNumber As Integer = endText
            'integer型で使用

            '***********************************************
            'htmlタグ
            Dim page As String = "<html><body>"

            ' The padded width comes from the start text, not from the numbers, so "01-10" pads
            ' every number to two digits.
            Dim startWidth As Integer = startText.Length

            ' startWidth is the width of the start text, so "01" gives width 2. Only widths 2 to 6
            ' are padded.
            Dim padding As String = ""
            '0 -- <10
            '1 -- < 100
            '2 -- < 1000
            '3 -- < 10000
            '       4      -- <100000
            Dim imageTag As String
            ' The parsed start value is reused as the loop counter. If endNumber is less than
            ' number the body never runs and the page holds only the html and body tags.
            For number = number To endNumber
                ' Width 6 brings numbers below 100000 up to six digits; for example 42 falls in 10
                ' to 99, takes "0000" and becomes 000042.
                If startWidth = 6 Then
                    If (0 <= number And number <= 9) Then
                        padding = "00000"
                    ElseIf (99 >= number And number >= 10) Then
                        padding = "0000"
                    ElseIf (999 >= number And number >= 100) Then
                        padding = "000"
                    ElseIf (9999 >= number And number >= 1000) Then
                        padding = "00"
                    ElseIf (99999 >= number And number >= 10000) Then
                        padding = "0"
                    ElseIf number < 0 Then
                        number = 0
                    Else
                        padding = ""
                    End If
                End If
                ' Width 5 works the same way up to 9999; for example 7 takes "0000" and becomes
                ' 00007.
                If startWidth = 5 Then
                    If (0 <= number And number <= 9) Then
                        padding = "0000"
                    ElseIf (99 >= number And number >= 10) Then
                        padding = "000"
                    ElseIf (999 >= number And number >= 100) Then
                        padding = "00"
                    ElseIf (9999 >= number And number >= 1000) Then
                        padding = "0"
                    ElseIf number < 0 Then
                        number = 0
                    Else
                        padding = ""
                    End If
                End If
                If startWidth = 4 Then
                    If (0 <= number And number <= 9) Then
                        padding = "000"
                    ElseIf (99 >= number And number >= 10) Then
                        padding = "00"
                    ElseIf (999 >= number And number >= 100) Then
                        padding = "0"
                    ElseIf number < 0 Then
                        number = 0
                    Else
                        padding = ""
                    End If
                End If
                If startWidth = 3 Then
                    If (0 <= number And number <= 9) Then
                        padding = "00"
                    ElseIf (99 >= number And number >= 10) Then
                        padding = "0"
                    ElseIf (999 >= number And number >= 100) Then
                        padding = ""
                    ElseIf number < 0 Then
                        number = ""
                    Else
                        padding = ""
                    End If
                End If
                ' Width 2 pads only 0 to 9, with one zero. The tag built next joins the prefix,
                ' padding, number and suffix, so "pic[01-03].jpg" gives <img src=pic01.jpg>
                ' through <img src=pic03.jpg>.
                If startWidth = 2 Then
                    If (0 <= number And number <= 9) Then
                        padding = "0"
                    ElseIf (99 >= number And number >= 10) Then
                        padding = ""
                    ElseIf (999 >= number And number >= 100) Then
                        padding = ""
                    ElseIf number < 0 Then
                        number = ""
                    Else
                        padding = ""
                    End If
                End If
                '"]"後の文字を連続して取得する
                imageTag = "<img src=" & address.Substring(0, openIndex) & padding & number & address.Substring(closeIndex + 1, addressLength - closeIndex - 1) & ">"
                'imagセグメントの作成　前の部分と数値部分と後の部分の連結
                page = page + vbCrLf + imageTag
                '連続してセグメントを作成する
            Next
            '************************************
            'htmlタグ
            page = page + vbCrLf + "</body></html>"
            'ファイルの保存
            fileName = dateText & "_" & fileName & ".html"
            '我流のファイル名生成　年月日_分分.htmlとし順番にすれば風
            FileOpen(1, fileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
            ' The file name is a relative path: the date, an underscore, the two minute digits and
            ' ".html". Output mode replaces an existing file, so a second save in the same minute
            ' of the same day overwrites the first.
            PrintLine(1, page)
            ' Closing file number 1 frees it, because the next click opens that same number again.
            FileClose(1)
            Try
                ' Passing a file name asks the shell to open it with the program associated with
                ' .html files.
                System.Diagnostics.Process.Start(fileName)
            Catch
                ' A failed launch shows only a message box; the saved file stays on disk.
                MsgBox("Windows system NG")
            End Try
            '対応するアプリケーションを起動する
            '********************************************
        ElseIf conversionType = 2 Then
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
