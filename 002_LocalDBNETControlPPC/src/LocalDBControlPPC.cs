/*
 * Wraps the functions of ldb.dll in a Windows Forms user control, turning .NET strings into
 * zero-terminated byte arrays for the native calls and reading text replies back from fixed-size
 * buffers. The control holds no database handle or query result of its own. The native calls for
 * closing, counts and data take no handle, so that state lives in the native library. Integer
 * results are passed back unchanged, except for field names and data, which become marker strings
 * on a nonzero code.
 */
using System;
using System.Text;
using System.Windows.Forms;

namespace LocalDBNETControlPPC
{
    public class LocalDBControlPPC : UserControl
    {
        /// <summary>
        /// InitializeComponent does not set this, so Dispose checks it for null.
        /// </summary>
        private System.ComponentModel.IContainer components;

        public LocalDBControlPPC()
        {
            InitializeComponent();
        }

        [System.Runtime.InteropServices.DllImport("ldb.dll")]
        private static extern int LocalDB_Create(byte[] szFullPath);

        [System.Runtime.InteropServices.DllImport("ldb.dll")]
        private static extern int LocalDB_Delete(byte[] szFullPath);

        [System.Runtime.InteropServices.DllImport("ldb.dll")]
        private static extern int LocalDB_Open(byte[] szFullPath);

        [System.Runtime.InteropServices.DllImport("ldb.dll")]
        private static extern void LocalDB_Close();

        [System.Runtime.InteropServices.DllImport("ldb.dll")]
        private static extern void LocalDB_GetLastError(byte[] szErrorMsg);

        [System.Runtime.InteropServices.DllImport("ldb.dll")]
        private static extern int LocalDB_ExecuteQuery(byte[] szQuery);

        [System.Runtime.InteropServices.DllImport("ldb.dll")]
        private static extern int LocalDB_GetFieldCount();

        [System.Runtime.InteropServices.DllImport("ldb.dll")]
        private static extern int LocalDB_GetFieldName(byte[] szFieldName, int nIndex);

        [System.Runtime.InteropServices.DllImport("ldb.dll")]
        private static extern int LocalDB_GetRowCount();

        [System.Runtime.InteropServices.DllImport("ldb.dll")]
        private static extern int LocalDB_GetData(byte[] szData, int nRow, int nColumn);

        public int CreateDB(string FullPath)
        {
            return LocalDB_Create(StrToByteArray(FullPath));
        }

        public int DeleteDB(string FullPath)
        {
            return LocalDB_Delete(StrToByteArray(FullPath));
        }

        public int OpenDB(string FullPath)
        {
            return LocalDB_Open(StrToByteArray(FullPath));
        }

        public void CloseDB()
        {
            LocalDB_Close();
        }

        public string GetLastError()
        {
            // The native side writes a zero-terminated message here; the 1024-byte size is not
            // passed to the call, and a reply with no zero byte is decoded in full.
            byte[] ErrorMsg = new byte[1024];

            LocalDB_GetLastError(ErrorMsg);

            return ByteArrayToStr(ErrorMsg);
        }

        public int ExecuteQuery(string QueryString)
        {
            return LocalDB_ExecuteQuery(StrToByteArray(QueryString));
        }

        public int GetFieldCount()
        {
            return LocalDB_GetFieldCount();
        }

        public string GetFieldName(int Index)
        {
            string strRet = null;
            byte[] FieldName = new byte[1024];

            int nRet = LocalDB_GetFieldName(FieldName, Index);

            // Only a return code of zero counts as success; any other code gives the marker text,
            // and the code itself is not passed on to the caller.
            if(nRet == 0)
                strRet = ByteArrayToStr(FieldName);
            else
                strRet = "NO_SUCH_FIELD";

            return strRet;
        }

        public int GetRowCount()
        {
            return LocalDB_GetRowCount();
        }

        public string GetData(int Row, int Column)
        {
            string strRet = null;
            // Cell values get an 8192-byte buffer, larger than the one for names; any text after
            // the first zero byte is dropped.
            byte[] Data = new byte[8192];

            int nRet = LocalDB_GetData(Data, Row, Column);

            // As with field names, a nonzero code returns the marker text rather than whatever the
            // buffer holds.
            if(nRet == 0)
                strRet = ByteArrayToStr(Data);
            else
                strRet = "NO_SUCH_DATA";

            return strRet;
        }

        /// <summary>
        /// Text goes to the native library as code page 437 bytes, and replies are read back the
        /// same way, so the two directions must keep the same code page. The bytes end with a
        /// zero, as the native side reads each string up to its terminator.
        /// </summary>
        private byte[] StrToByteArray(string str)
        {
            return Encoding.GetEncoding(437).GetBytes(str + "\0");
        }

        private string ByteArrayToStr(byte[] bytes)
        {
            int nLength = 0;

            // Stops at the first zero byte. A zero at index 5 gives a five-byte string; with no
            // zero, nLength ends at bytes.Length and the whole buffer is decoded.
            for(nLength=0; nLength < bytes.Length; nLength++)
            {
                if(bytes[nLength] == 0)
                {
                    break;
                }
            }

            return Encoding.GetEncoding(437).GetString(bytes, 0, nLength);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            // The base control is disposed on both paths, whether or not managed components were
            // released.
            base.Dispose(disposing);
        }

        /// <summary>
        /// Sets DPI scaling against a 96 DPI baseline and a 27 by 30 size; ResumeLayout(false) ends
        /// the suspension without forcing an immediate layout pass.
        /// </summary>
        private void InitializeComponent()
        {
            this.SuspendLayout();
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.Name = "LocalDBControlPPC";
            this.Size = new System.Drawing.Size(27, 30);
            this.ResumeLayout(false);
        }
    }
}
