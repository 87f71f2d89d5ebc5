/*
 * Loads two Shift_JIS text files into line arrays and indexes them into blocks: Read fills arr
 * from path and Read1 fills arr1 from path1, both splitting on CRLF or LF. Each block starts with
 * a header line whose second space-separated token is the number of lines that follow it. The
 * start line of each block goes into nrr or nrr1, and the line where the scan stopped is stored
 * after them. A line reading c as the last or next-to-last entry marks the file as complete,
 * setting mcnt or mcnt1, and in Read also kread. Read can read large files through fixed-size
 * character buffers, both methods use ListBox1 as scratch space for header tokens, and the three
 * CheckBox5 handlers let a right click set an indeterminate state when the matching CheckBox6 is
 * checked.
 */
using System.Text;
using Microsoft.VisualBasic.CompilerServices;

namespace Wscnt
{
    public partial class Form1 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads path into arr and indexes its blocks into nrr, nl and mcnt. kread = 1 means
        /// reading is finished, which happens when the file is too large, empty or ends with the c
        /// marker. Any exception, including a header whose second token is not an integer, is
        /// caught and sets kskp = 1 instead.
        /// </summary>
        public void Read()
        {
            System.IO.StreamReader sr = null;
            try
            {
                while (true)
                {
                    // The file is opened with FileShare.ReadWrite so it can be read while another
                    // process still has it open for writing.
                    System.Text.Encoding enc = System.Text.Encoding.GetEncoding("shift_jis");
                    var fs = new System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite);
                    sr = new System.IO.StreamReader(fs, enc);
                    System.IO.FileInfo fl = new System.IO.FileInfo(path);
                    long buffile;
                    // With CheckBox1 checked and kread still 0 the chunk size is 10,000,000
                    // characters, otherwise 1,000,000,000.
                    if (kread == 0 && CheckBox1.Checked)
                    {
                        buffile = 10000000L;
                    }
                    else
                    {
                        buffile = 1000000000L;
                    }
                    // n sizes the StringBuilder array: 1e9 / 1e7 * 100 gives 10000 for the small
                    // chunk, and 1e9 / 1e9 * 100 gives 100 for the large one.
                    int n = (int)System.Math.Round(1000000000d / buffile * 100);
                    long i = 0L;
                    // Files longer than 4294967295 bytes are not read at all; kread is set so
                    // reading counts as done, and arr is left as it was.
                    if (fl.Length > 4294967295L)
                    {
                        sr.Close();
                        kread = 1;
                        return;
                    }
                    // Only files whose byte length exceeds the chunk size take the buffered path;
                    // smaller ones are read whole in the else branch.
                    if (fl.Length > buffile)
                    {
                        // メモリ節約のため、バッファサイズをあらかじめ定義しておく
                        char[] cbuf = new char[(int)buffile + 1];

                        // 1000 MB読み込み毎にStringBuilderを変更
                        StringBuilder[] sb = new StringBuilder[n + 1];

                        // StringBuilderをあらかじめ定義しておく
                        for (int j = 0; j < sb.Length; j++)
                            sb[j] = new StringBuilder();

                        // 1000000000文字バッファリング
                        long nsb = 0L;
                        long fcount = 0L, bcount;
                        // The first chunk goes into sb[0]; the loop then moves to later builders
                        // as fcount grows, choosing the index as fcount / buffile.
                        bcount = sr.Read(cbuf, 0, cbuf.Length);
                        sb[(int)nsb].Append(cbuf, 0, (int)bcount);
                        while (bcount > 0)
                        {
                            fcount += sb[(int)nsb].Length;
                            nsb = fcount / buffile;
                            bcount = sr.Read(cbuf, 0, cbuf.Length);
                            sb[(int)nsb].Append(cbuf, 0, (int)bcount);
                        }

                        // 行の格納用配列
                        arr = new string[5000001];
                        arr1 = new string[5000001];
                        // Temp carries the final piece of each split, which may be a partial line
                        // cut at a chunk boundary, into the next builder.
                        string Temp = "";

                        // バッファリングしたメモリの個数だけ繰り返し
                        for (long j = 0L; j <= nsb; j++)
                        {
                            // 改行コードごとに分割
                            arr1 = System.Text.RegularExpressions.Regex.Split(sb[(int)j].ToString(), @"\r\n|\n");

                            // 前回の行が改行で終わっていない場合は、行を連結する
                            if (Temp != "")
                            {
                                // A split piece never contains \n, so only a trailing lone \r can
                                // match here; such a piece is used on its own as the first line,
                                // otherwise it is joined to the start of the first line to rebuild
                                // a line split across two chunks.
                                if (Temp.EndsWith("\n") | Temp.EndsWith("\r"))
                                {
                                    arr1[0] = Temp;
                                }
                                else
                                {
                                    arr1[0] = Temp + arr1[0];
                                }
                            }

                            // 行の格納用配列に行分割した配列のうち終端の空行以外を格納する
                            for (int k = 0; k <= arr1.Length - 2; k++)
                            {
                                // arr doubles before it fills, so one slot is always free after the lines.
                                if (i + 1L == arr.Length)
                                    arr = (string[])Utils.CopyArray(arr, new string[arr.Length * 2]);
                                arr[(int)i] = arr1[k];
                                i += 1L;
                            }

                            // 終端の空行は次回の結合のために保管する
                            Temp = arr1[arr1.Length - 1];
                        }

                        // A last line without a line break is stored too.
                        if (Temp != "")
                        {
                            arr[(int)i] = Temp;
                            i += 1L;
                        }

                        // 行の格納用配列を要素数に合わせて再定義する
                        // arr is cut down to i + 1 entries, keeping the i lines stored and one
                        // empty slot after them.
                        arr = (string[])Utils.CopyArray(arr, new string[(int)i + 1]);
                    }
                    else
                    {
                        // ファイルのインポート
                        arr = System.Text.RegularExpressions.Regex.Split(sr.ReadToEnd(), @"\r\n|\n");
                        // i is the number of pieces minus one, so "a\nb\n" splits into a, b and an
                        // empty piece with i = 2, while "a\nb" gives i = 1.
                        i = arr.Length - 1;
                    }

                    // ファイルを閉じる
                    sr.Close();

                    // データがなかったら終了
                    if (i == 0L)
                    {
                        // In the whole-file path an empty file splits into a single empty piece,
                        // so i is 0 and reading stops with kread = 1.
                        kread = 1;
                        return;
                    }

                    // マイクロ手順単位での読み込み。後で配列要素数を削減する
                    nl = 0L;
                    // nrr[0] is always 0; nrr[k] for k >= 1 holds the start line of the k-th
                    // block, and the entry after the last block holds the line where the scan
                    // stopped.
                    nrr[0] = 0;
                    int k1 = 1;// マイクロ手順数

                    while (nl < arr.Length - 2)
                    {
                        string[] st = arr[(int)nl].Trim().Split(' ');
                        // ListBox1 is cleared and refilled with the non-empty tokens of the
                        // header, so Items[1] below is the second token.
                        ListBox1.Items.Clear();
                        long lg = 0L;// 行
                        foreach (var s in st)
                        {
                            // 値を保管する
                            string s1 = s.Trim();
                            if (s1 != "")
                            {
                                ListBox1.Items.Add(s1);
                                lg += 1L;
                            }
                        }

                        // A line with fewer than two tokens has no count to skip by, so the scan
                        // ends there.
                        if (lg <= 1L)
                        {
                            break;
                        }

                        nrr[k1] = (int)nl;
                        // Conversions.ToInteger throws on a non-numeric token, which lands in the
                        // catch below.
                        nl = nl + Conversions.ToInteger(ListBox1.Items[1]) + 1;
                        k1 = k1 + 1;
                    }

                    nrr[k1] = (int)nl;

                    // 'cでエンドポイントを見つけた
                    if (arr.Length >= 2)
                    {
                        // The c marker is the next-to-last entry when the text ends with a line
                        // break; otherwise it is the last entry, and the ?? "" check covers the
                        // null slot left at the end of the buffered arr.
                        if (arr[arr.Length - 2].Trim() == "c")
                        {
                            kread = 1;
                            // mcnt takes the counter value after the scan, which is one more than
                            // the number of blocks found.
                            mcnt = k1;
                        }
                        else if ((arr[arr.Length - 1] ?? "") != "" && arr[arr.Length - 1].Trim() == "c")
                        {
                            kread = 1;
                            mcnt = k1;
                        }
                    }

                    // 1行以上ならば終わり
                    if (arr.Length > 1)
                    {
                        break;
                    }
                    System.Threading.Thread.Sleep(ts0);
                }
            }
            catch (System.Exception)
            {
                // 他のプロセスが使用中のファイルを開こうとした時のエラー対応
                // エラー処理
                sr?.Close();
                // On failure kskp is set and ncnt is taken from ncnt0, but never below 1.
                kskp = 1;
                ncnt = System.Math.Max(ncnt0, 1);
            }
        }
        /// <summary>
        /// Does the same whole-file read and block scan as Read for path1 into arr1, nrr1 and
        /// mcnt1, without the chunked path. Unlike Read, an oversized file also shows msg_c6 in a
        /// warning box, and finding the c marker does not set kread.
        /// </summary>
        public void Read1()
        {
            System.IO.StreamReader sr = null;
            try
            {
                System.Text.Encoding enc = System.Text.Encoding.GetEncoding("shift_jis");
                var fs = new System.IO.FileStream(path1, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite);
                System.IO.FileInfo fl = new System.IO.FileInfo(path1);
                sr = new System.IO.StreamReader(fs, enc);
                if (fl.Length > 4294967295L)
                {
                    System.Windows.Forms.MessageBox.Show(msg_c6, "Caution", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning);
                    sr.Close();
                    kread = 1;
                    return;
                }

                // ファイルのインポート
                arr1 = System.Text.RegularExpressions.Regex.Split(sr.ReadToEnd(), @"\r\n|\n");
                sr.Close();

                // マイクロ手順単位での読み込み。後で配列要素数を削減する
                nl = 0L;
                nrr1[0] = 0;
                int k = 1;// マイクロ手順数

                while (nl < arr1.Length - 2)
                {
                    string[] st = arr1[(int)nl].Trim().Split(' ');
                    ListBox1.Items.Clear();
                    long lg = 0L;// 行
                    foreach (var s in st)
                    {
                        // 値を保管する
                        string s1 = s.Trim();
                        if (s1 != "")
                        {
                            ListBox1.Items.Add(s1);
                            lg += 1L;
                        }
                    }

                    if (lg <= 1L)
                    {
                        break;
                    }

                    nrr1[k] = (int)nl;
                    // As in Read, the second header token gives the number of lines to skip to the
                    // next header; a non-numeric token throws into the catch, which only closes
                    // the reader.
                    nl = nl + Conversions.ToInteger(ListBox1.Items[1]) + 1;
                    k = k + 1;
                }

                nrr1[k] = (int)nl;

                // 'cでエンドポイントを見つけた
                if (arr1.Length >= 2)
                {
                    // mcnt1 is set only when the c marker is found; otherwise it keeps its
                    // previous value.
                    if (arr1[arr1.Length - 2].Trim() == "c")
                    {
                        mcnt1 = k;
                    }
                    else if ((arr1[arr1.Length - 1] ?? "") != "" && arr1[arr1.Length - 1].Trim() == "c")
                    {
                        mcnt1 = k;
                    }
                }
            }
            catch (System.Exception)
            {
                sr?.Close();
            }
        }
        private void CheckBox4_DragEnter(object sender, System.Windows.Forms.DragEventArgs e)
        {
        }
        /// <summary>
        /// When CheckBox6a is checked, a right-button press puts CheckBox5a into the indeterminate
        /// state; any other button turns an indeterminate box into Checked and leaves Checked or
        /// Unchecked as they are. With CheckBox6a unchecked nothing is changed here.
        /// </summary>
        private void CheckBox5a_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            if (CheckBox6a.Checked)
            {
                if (e.Button == System.Windows.Forms.MouseButtons.Right)
                {
                    CheckBox5a.CheckState = System.Windows.Forms.CheckState.Indeterminate;
                }
                else
                {
                    if (CheckBox5a.CheckState != System.Windows.Forms.CheckState.Unchecked)
                    {
                        CheckBox5a.CheckState = System.Windows.Forms.CheckState.Checked;
                    }
                    else
                    {
                        CheckBox5a.CheckState = System.Windows.Forms.CheckState.Unchecked;
                    }
                }
            }
        }

        /// <summary>
        /// Same rule as CheckBox5a_MouseDown, gated by CheckBox6b.
        /// </summary>
        private void CheckBox5b_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            if (CheckBox6b.Checked)
            {
                if (e.Button == System.Windows.Forms.MouseButtons.Right)
                {
                    CheckBox5b.CheckState = System.Windows.Forms.CheckState.Indeterminate;
                }
                else
                {
                    if (CheckBox5b.CheckState != System.Windows.Forms.CheckState.Unchecked)
                    {
                        CheckBox5b.CheckState = System.Windows.Forms.CheckState.Checked;
                    }
                    else
                    {
                        CheckBox5b.CheckState = System.Windows.Forms.CheckState.Unchecked;
                    }
                }
            }
        }

        /// <summary>
        /// Same rule again for CheckBox5c, gated by CheckBox6c.
        /// </summary>
        private void CheckBox5c_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            if (CheckBox6c.Checked)
            {
                if (e.Button == System.Windows.Forms.MouseButtons.Right)
                {
                    CheckBox5c.CheckState = System.Windows.Forms.CheckState.Indeterminate;
                }
                else
                {
                    if (CheckBox5c.CheckState != System.Windows.Forms.CheckState.Unchecked)
                    {
                        CheckBox5c.CheckState = System.Windows.Forms.CheckState.Checked;
                    }
                    else
                    {
                        CheckBox5c.CheckState = System.Windows.Forms.CheckState.Unchecked;
                    }
                }
            }
        }

        // Form は、コンポーネント一覧に後処理を実行するために dispose をオーバーライドします。
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            // The finally block makes sure base.Dispose runs even if disposing the components
            // throws.
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }
    }
}
