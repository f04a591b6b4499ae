''' <summary>
''' Counts one more processed record on the main window's progress bar.
''' </summary>
Module MyMod
    ''' <summary>批量存檔時推進主視窗的進度條：資料數為總筆數，最終數為已處理筆數。</summary>
    Friend Sub 進度條()
        最終數 += 1
        NORSALIX.ToolStripProgressBar1.Maximum = 資料數
        ' Maximum is set first so this Value fits the range.
        NORSALIX.ToolStripProgressBar1.Value = 最終數
    End Sub
End Module
