/*
 * On install commit, writes today's date, TripleDES-encrypted with a fixed key and IV, as a binary
 * marker file in the Windows system32 folder, unless that file already exists. Commit checks for
 * the file and calls Create_Sample_Check_File, which encrypts the date in memory and passes the
 * bytes to myWriteTextData for writing.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using System;
using System.Collections;
using System.ComponentModel;
using System.Configuration.Install;
using System.Diagnostics;
using System.IO;
using System.Security;
using System.Security.Cryptography;
using System.Security.Permissions;
using System.Text;

namespace MelvaLia
{
    /// <summary>
    /// RunInstaller(true) lets install tools find and run this class as a custom action.
    /// </summary>
    [RunInstaller(true)]
    public class Installer1 : Installer
    {

        // インストーラー オーバーライドは dispose を実行してコンポーネントの一覧をクリーンアップします。
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        // Windows フォーム デザイナで必要です。
        private System.ComponentModel.IContainer components;

        // メモ : 以下のプロシージャは Windows フォーム デザイナで必要です。
        // Windows フォーム デザイナを使用して変更できます。  
        // コード エディタを使って変更しないでください。
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
        }

        public Installer1() : base()
        {

            // この呼び出しは、コンポーネント デザイナで必要とされます。
            InitializeComponent();

        }
        /// <summary>
        /// This runs only after the install transaction succeeds, so a rolled-back install leaves
        /// no marker file.
        /// </summary>
        [SecurityPermission(SecurityAction.Demand)]
        public override void Commit(IDictionary savedState)
        {
            base.Commit(savedState);
            // サンプルデータをチェックファイルとして作成する
            string tgtPath = Environment.GetEnvironmentVariable("windir");
            tgtPath += "\\system32\\mo_kintai_ins.dat";
            // Dir returns an empty string when no matching file exists, so a marker left by an
            // earlier install is kept and not overwritten.
            if (FileSystem.Dir(tgtPath, FileAttribute.Normal).Length == 0)
            {
                // ファイルがなければ、データを作る
                Create_Sample_Check_File(tgtPath);
            }
        }

        private void Create_Sample_Check_File(string strFilePath)
        {
            // ***** 暗号化したサンプルデータを作る *****
            string strPW = "PLACEHOLDER1";
            // This value is passed as the initialization vector below. Both byte arrays must have
            // lengths that TripleDES accepts, or CreateEncryptor throws.
            string salt = "SALT";

            byte[] byPublicKey;
            byte[] bySalt;
            //秘密鍵byte配列に変換
            byPublicKey = System.Text.Encoding.Unicode.GetBytes(strPW);
            //PASSWORDのsalt値byte配列に変換
            bySalt = System.Text.Encoding.Unicode.GetBytes(salt);

            // 暗号化対象になるデータをバイト配列に入れておく
            byte[] encSource;               // 暗号化してファイルに書き込むデータ
            string strInitData;
            // The date is formatted by the current culture, so the stored text depends on the
            // installing machine's settings.
            strInitData = Conversions.ToString(DateAndTime.Today);
            encSource = Encoding.Unicode.GetBytes(strInitData);

            TripleDESCryptoServiceProvider tdes = new TripleDESCryptoServiceProvider();
            MemoryStream ms = new MemoryStream();
            //秘密鍵とsalt値を指定してCryptoStream作成
            CryptoStream cs = new CryptoStream(ms, tdes.CreateEncryptor(byPublicKey, bySalt), CryptoStreamMode.Write);
            //暗号化 CryptoStreamへ書き込み
            cs.Write(encSource, 0, encSource.Length);
            // Closing flushes the final padded block into ms. Reading ms before this would lose
            // the tail of the ciphertext.
            cs.Close();
            //暗号化されたデータ
            byte[] enc = ms.ToArray();
            //終了処理
            ms.Close();
            string[] strError = null;
            myWriteTextData(ref strFilePath, ref enc, ref strError);
        }

        // 書き込みデータストリングを指定ファイルに書き込む
        private int myWriteTextData(ref string strFileName, ref byte[] strData, ref string[] strErrorInfo)
        {
            int myWriteTextDataRet = default(int);

            int l_Loop;
            int iRet = 0;

            // ファイルオープン
            FileSystem.FileOpen(1, strFileName, OpenMode.Binary, OpenAccess.Write, OpenShare.Default, 32000);                                 // ファイルが出来てなくても書く様になってる

            // データを書き込み
            int loopTo = checked(strData.Length - 1);
            // Each call writes one byte at the next position in file number 1. The counter ends
            // equal to the array length, for example 16 for 16 bytes or 0 for an empty array, and
            // that count is returned.
            for (l_Loop = 0; l_Loop <= loopTo; l_Loop = checked(l_Loop + 1))
                FileSystem.FilePut(1, strData[l_Loop]);

            // ファイルをクローズ
            FileSystem.FileClose(1);
            iRet = l_Loop;
            myWriteTextDataRet = iRet;
            return myWriteTextDataRet;
        }
    }
}
