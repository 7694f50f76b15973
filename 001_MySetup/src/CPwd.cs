using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using System;
using System.IO;
using System.Net;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
using System.Text;

namespace MySetup
{
    [StandardModule]
    internal sealed class CPwd
    {
        private const short MAX_PATH = 260;

        [DllImport("Kernel32", EntryPoint = "GetWindowsDirectoryA", CharSet = CharSet.Ansi, ExactSpelling = true, SetLastError = true)]
        private static extern int GetWindowsDirectory([MarshalAs(UnmanagedType.VBByRefStr)] ref string lpBuffer, int nSize);

        [DllImport("Kernel32", EntryPoint = "GetTempPathA", CharSet = CharSet.Ansi, ExactSpelling = true, SetLastError = true)]
        private static extern int GetTempPath(int nBufferLength, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpBuffer);

        /// <summary>
        /// 判断是否为IP
        /// </summary>
        /// <param name="sIP">目标字符串</param>
        public static bool IsIP(string sIP)
        {
            bool result;
            try
            {
                if (string.IsNullOrEmpty(sIP))
                {
                    result = false;
                }
                else
                {
                    result = IPAddress.TryParse(sIP, out _);
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                result = false;
                ProjectData.ClearProjectError();
            }
            return result;
        }

        /// <summary>
        /// 计算字符串的SHA1值
        /// </summary>
        /// <param name="TextToHash">目标字符串</param>
        public static string StringSHA1(string TextToHash)
        {
            SHA1CryptoServiceProvider sha1CryptoServiceProvider = new SHA1CryptoServiceProvider();
            byte[] bytes = Encoding.UTF8.GetBytes(TextToHash);
            byte[] array = sha1CryptoServiceProvider.ComputeHash(bytes);
            sha1CryptoServiceProvider.Clear();
            return Convert.ToBase64String(array);
        }

        /// <summary>
        /// 获取Windows临时文件路径(末尾带"\")
        /// Get the path for temporary files.
        /// </summary>
        public static string GetTmpPath()
        {
            string result;
            string lpBuffer = new string('\0', MAX_PATH);
            int nLength = GetTempPath(MAX_PATH, ref lpBuffer);
            if (nLength != 0)
            {
                result = Strings.Left(lpBuffer, Strings.InStr(lpBuffer, "\0", CompareMethod.Binary) - 1);
                if (!result.EndsWith("\\"))
                {
                    result += "\\";
                }
            }
            else
            {
                result = "";
            }
            return result;
        }

        /// <summary>
        ///  写入字符串内容到指定的文件
        /// </summary>
        /// <param name="sFileName">文件名</param>
        /// <param name="sWrite">写入内容</param>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        public static bool WriteFile(string sFileName, string sWrite)
        {
            ProjectData.ClearProjectError();
            bool result = false;
            try
            {
                Microsoft.VisualBasic.FileSystem.FileClose();
                int Fh = Microsoft.VisualBasic.FileSystem.FreeFile();
                Microsoft.VisualBasic.FileSystem.FileOpen(Fh, sFileName, OpenMode.Output);
                Microsoft.VisualBasic.FileSystem.PrintLine(Fh, sWrite);
                Microsoft.VisualBasic.FileSystem.FileClose(Fh);
                result = true;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
            return result;
        }

        /// <summary>
        /// 读取Windows默认安装位置
        /// </summary>
        public static string GetWinpath()
        {
            string result;
            string lpBuffer = new string('\0', MAX_PATH);
            try
            {
                int nSize = GetWindowsDirectory(ref lpBuffer, MAX_PATH);
                if (nSize != 0)
                {
                    lpBuffer = lpBuffer.Substring(0, nSize);
                    if (!lpBuffer.EndsWith("\\"))
                    {
                        lpBuffer += "\\";
                    }
                }
                result = lpBuffer;
            }
            catch (Exception e)
            {
                ProjectData.SetProjectError(e);
                result = "C:\\windows\\";
                ProjectData.ClearProjectError();
            }
            return result;
        }

        /// <summary>
        /// 字符串转Base64加密字符串
        /// </summary>
        public static string EnCodeB(string sIn)
        {
            string result;
            try
            {
                if (sIn.Length <= 6)
                {
                    result = "";
                }
                else
                {
                    sIn = Strings.StrReverse(sIn.Substring(0, 6)) + Strings.StrReverse(sIn.Substring(6));
                    result = ToBase64(sIn).Replace("==", "##");
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                result = null;
                ProjectData.ClearProjectError();
            }
            return result;
        }

        /// <summary>
        /// 解密Base64加密字符串成字符串
        /// </summary>
        /// <param name="sIn">目标字符串</param>
        public static string DEnCodeB(string sIn, bool bChk = false)
        {
            string result;
            try
            {
                if (sIn.Length <= 6)
                {
                    result = "";
                }
                else
                {
                    sIn = FromBase64(sIn.Trim().Replace("##", "=="));
                    result = Strings.StrReverse(sIn.Substring(0, 6)) + Strings.StrReverse(sIn.Substring(6));
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                result = null;
                ProjectData.ClearProjectError();
            }
            return result;
        }
        /// <summary>
        /// 系统区分
        /// </summary>
        private static string DataPath()
        {
            string result;
            try
            {
                string path;
                if (Environment.OSVersion.Version.Major == 6)
                {
                    path = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData);
                }
                else
                {
                    path = Environment.GetFolderPath(Environment.SpecialFolder.System);
                }
                path += "\\data";
                result = path.Replace("\\\\", "\\");
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                result = "c:\\windows\\data";
                ProjectData.ClearProjectError();
            }
            return result;
        }
        /// <summary>
        /// 写入Server.dat,写入索引值为index的字符串
        /// </summary>
        /// <param name="sPara">值</param>
        /// <param name="index">索引</param>
        public static bool SaveSet(string sPara, int index = 0)
        {
            if (index < 0 || index > 5)
            {
                return false;
            }
            string path = "";
            string dir = DataPath();
            bool result;
            try
            {
                if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(dir))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(dir);
                }
                if (Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(dir))
                {
                    Microsoft.VisualBasic.FileIO.FileSystem.GetDirectoryInfo(dir).Attributes = FileAttributes.Hidden;
                }
                path = dir + "\\Server.dat";
                string[] lines = new string[6];
                if (File.Exists(path))
                {
                    lines = File.ReadAllLines(path);
                }
                if (lines.Length < 6)
                {
                    Array.Resize(ref lines, 6);
                }
                lines[index] = EnCodeB(sPara);
                if (File.Exists(path))
                {
                    File.SetAttributes(path, FileAttributes.Normal);
                }
                File.WriteAllLines(path, lines, Encoding.UTF8);
                if (File.Exists(path))
                {
                    File.SetAttributes(path, FileAttributes.Hidden | FileAttributes.System);
                }
                result = true;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                result = false;
                ProjectData.ClearProjectError();
            }
            return result;
        }
        /// <summary>
        /// 保存设置字符数组
        /// Save setting to Server.dat
        /// </summary>
        public static bool SaveSet(string[] sData)
        {
            bool result;
            string path = "";
            string dir = DataPath();
            try
            {
                if (sData == null)
                {
                    result = false;
                }
                else
                {
                    if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(dir))
                    {
                        Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(dir);
                    }
                    if (Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(dir))
                    {
                        Microsoft.VisualBasic.FileIO.FileSystem.GetDirectoryInfo(dir).Attributes = FileAttributes.Hidden;
                    }
                    path = dir + "\\Server.dat";
                    if (File.Exists(path))
                    {
                        File.SetAttributes(path, FileAttributes.Normal);
                    }
                    for (int i = 0; i < sData.Length; i++)
                    {
                        if (!string.IsNullOrEmpty(sData[i]))
                        {
                            sData[i] = EnCodeB(sData[i]);
                        }
                    }
                    File.WriteAllLines(path, sData, Encoding.UTF8);
                    if (File.Exists(path))
                    {
                        File.SetAttributes(path, FileAttributes.Hidden | FileAttributes.System);
                    }
                    result = true;
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                result = false;
                ProjectData.ClearProjectError();
            }
            return result;
        }

        /// <summary>
        /// 读取Server.dat，读指定index的字符串
        /// </summary>
        /// <param name="index">索引</param>
        /// <returns>指定内容</returns>
        public static string GetSet(int index)
        {
            if (index < 0 || index > 5)
            {
                return null;
            }
            string path = DataPath() + "\\Server.dat";
            if (!File.Exists(path))
            {
                return null;
            }
            string[] lines = File.ReadAllLines(path, Encoding.UTF8);
            if (index >= lines.Length || string.IsNullOrEmpty(lines[index]))
            {
                return null;
            }
            return DEnCodeB(lines[index], false);
        }

        /// <summary>
        ///  读取Server.dat，遍历
        /// </summary>
        public static string[] GetSet()
        {
            string path = DataPath() + "\\Server.dat";
            if (!File.Exists(path))
            {
                return null;
            }
            string[] lines = File.ReadAllLines(path, Encoding.UTF8);
            if (lines == null)
            {
                return null;
            }
            for (int i = 0; i < lines.Length; i++)
            {
                if (!string.IsNullOrEmpty(lines[i]))
                {
                    lines[i] = DEnCodeB(lines[i], false);
                }
            }
            return lines;
        }

        private static string ToBase64(string sInput) =>
            Convert.ToBase64String(Encoding.UTF8.GetBytes(sInput.ToCharArray(), 0, sInput.Length));

        private static string FromBase64(string sInput) =>
            Encoding.UTF8.GetString(Convert.FromBase64String(sInput));
    }
}
