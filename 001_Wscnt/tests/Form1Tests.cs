/*
 * Exercises Form1 through its public fields and its Read and Read1 methods, and checks the
 * three-state boxes by raising mouse-down events. xUnit makes a new instance per test, so each
 * test gets its own Form1 and its own temporary directory, which the constructor creates and
 * Dispose deletes with its contents. Input files are written as Shift_JIS text before the path
 * fields are set and the read is called.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using Xunit;

namespace Wscnt.Tests
{
    public class Form1Tests : IDisposable
    {
        // Two blocks (a header, then as many lines as its second token says) and the end marker.
        const string Complete = "A 2 x\r\na1\r\na2\r\nB 1 y z\r\nb1\r\nc\r\n";
        /// <summary>
        /// A fresh GUID in the name keeps the directories of separate tests from colliding.
        /// </summary>
        readonly string dir = Path.Combine(Path.GetTempPath(), "wscnt-" + Guid.NewGuid().ToString("N"));
        readonly Form1 form = new Form1();

        public Form1Tests()
        {
            Directory.CreateDirectory(dir);
        }

        public void Dispose()
        {
            form.Dispose();
            // The delete is recursive, so the files each test wrote go with the directory.
            Directory.Delete(dir, true);
        }

        string Write(string name, string text)
        {
            string file = Path.Combine(dir, name);
            // The text is encoded as Shift_JIS, and the returned full path is what tests assign to
            // path or path1.
            File.WriteAllText(file, text, Encoding.GetEncoding("shift_jis"));
            return file;
        }

        [Fact]
        public void StartReadsTheFileOnTheCommandLine()
        {
            string file = Write("start.cnt", Complete);
            object[] items = null;
            EventHandler idle = null;
            idle = (s, e) =>
            {
                // Unsubscribing first makes the handler run once; it fires only after
                // Application.Run has started the message loop with the form open.
                Application.Idle -= idle;
                var shown = (Form1)Application.OpenForms[0];
                items = shown.ListBox1.Items.Cast<object>().ToArray();
                // Closing the main form ends Application.Run, so the Invoke below returns and the
                // captured items can be checked.
                shown.Close();
            };
            Application.Idle += idle;
            // Main takes a string array, so that array is wrapped as the single element of the
            // argument list.
            typeof(Form1).Assembly.EntryPoint.Invoke(null, new object[] { new[] { file } });
            Assert.Equal(new object[] { "B", "1", "y", "z" }, items);
        }

        [Fact]
        public void ReadIndexesBlocksOfACompleteFile()
        {
            form.path = Write("a.cnt", Complete);
            form.Read();
            Assert.Equal(1, form.kread);
            Assert.Equal(3, form.mcnt);
            Assert.Equal(new[] { 0, 0, 3, 5 }, form.nrr.Take(4));
            // The list box ends up holding the tokens of the last block's header.
            Assert.Equal(new object[] { "B", "1", "y", "z" }, form.ListBox1.Items.Cast<object>());
        }

        [Fact]
        public void ReadFindsTheEndMarkerWithoutATrailingLineBreak()
        {
            // TrimEnd drops the final CRLF, so the end marker is the last, unterminated line.
            form.path = Write("a.cnt", Complete.TrimEnd());
            form.Read();
            Assert.Equal(1, form.kread);
            Assert.Equal(3, form.mcnt);
        }

        [Fact]
        public void ReadLeavesAnIncompleteFileOpen()
        {
            // These are the same two blocks with no end marker: the indexes are still stored,
            // while kread and mcnt stay zero.
            form.path = Write("a.cnt", "A 2 x\r\na1\r\na2\r\nB 1 y\r\nb1\r\n");
            form.Read();
            Assert.Equal(0, form.kread);
            Assert.Equal(0, form.mcnt);
            Assert.Equal(new[] { 0, 0, 3, 5 }, form.nrr.Take(4));
        }

        [Fact]
        public void ReadOfAnEmptyFileEndsAsNoData()
        {
            form.path = Write("a.cnt", "");
            form.Read();
            // An empty file still counts as read, with no blocks and an empty list box.
            Assert.Equal(1, form.kread);
            Assert.Equal(0, form.mcnt);
            Assert.Empty(form.ListBox1.Items);
        }

        [Fact]
        public void ChunkedReadJoinsALineSplitAcrossBuffers()
        {
            // The first buffer holds 10000001 characters and ends inside the header "B 2 x".
            string text = "A 1\n" + new string('a', 9999994) + "\nB 2 x\nb1\nb2\nc\n";
            form.path = Write("big.cnt", text);
            // Checking CheckBox1 makes Read take the chunked path.
            form.CheckBox1.Checked = true;
            form.Read();
            Assert.Equal(1, form.kread);
            Assert.Equal(3, form.mcnt);
            Assert.Equal(new[] { 0, 0, 2, 5 }, form.nrr.Take(4));
            // arr[2] holds the whole rejoined header, not the fragments from either side of the
            // buffer boundary.
            Assert.Equal("B 2 x", form.arr[2]);
            Assert.Equal(new object[] { "B", "2", "x" }, form.ListBox1.Items.Cast<object>());
        }

        [Fact]
        public void ChunkedReadKeepsTheLastLineOfMoreThanFiveMillion()
        {
            // 5000003 lines in 10000013 characters, the end marker without a line break.
            var text = new StringBuilder("A 5000001\n");
            // 10 header characters, 5000001 copies of "b\n" (10000002 characters) and the final
            // "c" make 10000013 characters.
            text.Insert(text.Length, "b\n", 5000001).Append("c");
            form.path = Write("many.cnt", text.ToString());
            form.CheckBox1.Checked = true;
            form.Read();
            Assert.Equal(0, form.kskp);
            Assert.Equal(1, form.kread);
            Assert.Equal(2, form.mcnt);
            // The end marker index is 0+5000001+1=5000002.
            Assert.Equal(new[] { 0, 0, 5000002 }, form.nrr.Take(3));
        }

        [Fact]
        public void ReadOfAFileOver4GBIsSkipped()
        {
            string file = Path.Combine(dir, "huge.cnt");
            // SetLength gives the file exactly 4294967296 bytes without writing its content, and
            // the using closes it before Read opens it.
            using (var fs = new FileStream(file, FileMode.Create))
                fs.SetLength(4294967296L);
            form.path = file;
            form.Read();
            Assert.Equal(1, form.kread);
            // kread is 1 but arr stays null: the file counts as done without its lines being
            // loaded.
            Assert.Null(form.arr);
        }

        [Fact]
        public void ReadOfAFileThatCannotBeOpenedSkips()
        {
            form.path = Path.Combine(dir, "missing.cnt");
            // When the open fails, ncnt takes the value 3 from ncnt0; with ncnt0 at 0 it becomes 1
            // instead.
            form.ncnt0 = 3;
            form.Read();
            Assert.Equal(1, form.kskp);
            Assert.Equal(3, form.ncnt);
            form.ncnt0 = 0;
            form.Read();
            Assert.Equal(1, form.ncnt);
        }

        [Fact]
        public void Read1IndexesTheSecondFile()
        {
            form.path1 = Write("b.cnt", Complete);
            form.Read1();
            Assert.Equal(3, form.mcnt1);
            // The second file fills mcnt1 and nrr1 and leaves kread at 0.
            Assert.Equal(0, form.kread);
            Assert.Equal(new[] { 0, 0, 3, 5 }, form.nrr1.Take(4));
            // This file has one block and no end marker, so mcnt1 stays 0, but nrr1 still records
            // index 3, where the next header would start.
            form.path1 = Write("c.cnt", "A 2 x\r\na1\r\na2\r\n");
            // The reset makes the next assert reflect only the second read.
            form.mcnt1 = 0;
            form.Read1();
            Assert.Equal(0, form.mcnt1);
            Assert.Equal(new[] { 0, 0, 3 }, form.nrr1.Take(3));
        }

        static void MouseDown(CheckBox box, MouseButtons button)
        {
            // OnMouseDown is protected on Control, so reflection calls it to raise the MouseDown
            // event that the form's handlers are attached to.
            typeof(Control).GetMethod("OnMouseDown", BindingFlags.Instance | BindingFlags.NonPublic)
                .Invoke(box, new object[] { new MouseEventArgs(button, 1, 1, 1, 0) });
        }

        [Fact]
        public void ThreeStateBoxesFollowTheirSwitches()
        {
            var pairs = new[] { (form.CheckBox5a, form.CheckBox6a), (form.CheckBox5b, form.CheckBox6b), (form.CheckBox5c, form.CheckBox6c) };
            foreach (var (box, sw) in pairs)
            {
                // A right press with the switch box off leaves the box Unchecked; with the switch
                // on, left gives Unchecked, right gives Indeterminate, then left gives Checked.
                MouseDown(box, MouseButtons.Right);
                Assert.Equal(CheckState.Unchecked, box.CheckState);
                sw.Checked = true;
                MouseDown(box, MouseButtons.Left);
                Assert.Equal(CheckState.Unchecked, box.CheckState);
                MouseDown(box, MouseButtons.Right);
                Assert.Equal(CheckState.Indeterminate, box.CheckState);
                MouseDown(box, MouseButtons.Left);
                Assert.Equal(CheckState.Checked, box.CheckState);
            }
        }
    }
}
