/*
 * Copies every file found directly in a cache folder under the roaming application-data directory
 * into a DiscordCache folder on the desktop, appending ".png" to each name, then opens that folder
 * and waits for input.
 */
using System;
using System.IO;

namespace DiscordCacheViewer
{
    class Program
    {
        static FileInfo[] Files;
        static void Main(string[] args)
        {
            DirectoryInfo directoryInfo = new DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + @"\discord\Cache");
            // The "*.*" pattern matches every file in the top folder only; subfolders are not
            // searched.
            Files = directoryInfo.GetFiles("*.*");
            foreach (FileInfo file in Files)  // loop through all the files  
            {
                Console.WriteLine("Reading: '" + file.Name + "'"); // get the file name  
                if (!Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + @"\DiscordCache"))
                {
                    Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + @"\DiscordCache");
                }
                try
                {
                    // CopyTo without overwrite throws when the target already exists, and the
                    // empty catch then skips that file without a message.
                    file.CopyTo(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + @"\DiscordCache\" + file.Name + ".png");
                }
                catch (Exception)
                {

                }
            }
            Console.WriteLine("========================================");
            Console.WriteLine("Finished! You can close this window now.");
            Console.WriteLine("https://site.example/");
            Console.WriteLine("========================================");
            // Opens the destination folder through the shell's default handler.
            System.Diagnostics.Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + @"\DiscordCache");
            // Blocks until input so the console window stays open.
            Console.Read();
        }
    }
}
