/*
 * Copies each file directly inside Documents\MelneZo\dataSP2015 into the dataSP2015 folder under
 * the fixed install path, overwriting files of the same name. Main returns its result as a
 * KekkaEnum value cast to int. If the install folder, its data folder or either Documents folder
 * is missing, Main returns 0 without copying anything. Files are copied in order through Copy, and
 * the first failure stops the loop and returns 99.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace SystemRestore
{
    class Program
    {
        public class PathData
        {
            /// <summary>
            /// Full path of the file in the Documents data folder, built from the name of a file
            /// found there.
            /// </summary>
            public string Moto { get; set; }
            /// <summary>
            /// Full path with the same file name under the install folder's dataSP2015, where Copy
            /// writes the file.
            /// </summary>
            public string Saki { get; set; }
        }

        public enum KekkaEnum
        {
            成功 = 0,
            インストール無し = 10,
            マイドキュメントに無し = 20,
            コピー失敗 = 99
        }

        private static string instPath = @"C:\MelneZo2021";

        static int Main(string[] args)
        {

            
            if(!FolderExists(instPath))
            {
                return (int)KekkaEnum.成功;
            }

            string instDataPath = Path.Combine(instPath , "dataSP2015");
            if (!FolderExists(instDataPath))
            {
                return (int)KekkaEnum.成功;
            }
            
            // On Windows, SpecialFolder.Personal resolves to the current user's Documents folder.
            string myDocuments = Environment.GetFolderPath(Environment.SpecialFolder.Personal);

            string tmmyDataPath = Path.Combine(myDocuments , "MelneZo");


            if (!FolderExists(tmmyDataPath) || !FolderExists(Path.Combine(tmmyDataPath, "dataSP2015")))
            {
                return (int)KekkaEnum.成功;
            }

            List<string> dataFolderList = new List<string>();

            dataFolderList.Add("dataSP2015");

            List<PathData> fileList = new List<PathData>();
            // Directory.GetFiles does not search subfolders, so only top-level files are copied.
            foreach (string s in Directory.GetFiles(Path.Combine(tmmyDataPath, "dataSP2015")))
            {
                fileList.Add(new PathData
                {
                    Moto = Path.Combine(tmmyDataPath, "dataSP2015", Path.GetFileName(s)),
                    Saki = Path.Combine(instPath, "dataSP2015", Path.GetFileName(s))
                });
            }

                // ret starts false, so when the source folder holds no files the loop never runs
                // and Main returns 99.
                bool ret = false;
                foreach (var vv in fileList)
                {
                    ret = Copy(vv.Moto, vv.Saki);
                    if (!ret)
                    {
                        // Files after the failing one are not copied, and files already copied
                        // stay overwritten.
                        break;
                    }
                }
                if (!ret)
                {
                    return (int)KekkaEnum.コピー失敗;
                }
            

            return (int)KekkaEnum.成功;
        }

        // フォルダーの存在確認
        private static bool FolderExists(string path)
        {
            bool flg = false;
            if (Directory.Exists(path))
            {
                flg = true;
            }
            else
            {
                flg = false;
            }
            return flg;
        }

        // ファイルの存在確認
        private static bool FileExists(string filePathName)
        {
            bool flg = false;
            if (File.Exists(filePathName))
            {
                flg = true;
            }
            else
            {
                flg = false;
            }
            return flg;

        }

        /// <summary>
        /// Returns null when the folder already exists, so callers must handle null.
        /// </summary>
        public static DirectoryInfo SafeCreateDirectory(string path)
        {
            if (Directory.Exists(path))
                return null;
            return Directory.CreateDirectory(path);
        }


        /// <summary>
        /// ファイルを新しい場所にコピーします。
        /// 既に同じ場所に同じ名前のファイルがある場合は、
        /// 常に上書きします。
        /// </summary>
        /// <param name="copymoto"></param>
        /// <param name="copysaki"></param>
        /// <returns></returns>
        public static bool Copy(string copymoto, string copysaki)
        {
            try
            {
                // Any exception, such as a locked destination, is caught below, and the method
                // returns false.
                System.IO.File.Copy(copymoto, copysaki, true);
                return true;
            }
            catch (Exception e)
            {
                Console.WriteLine("コピー中にエラー。" + e.Message);
                return false;
            }

        }

    }
}
