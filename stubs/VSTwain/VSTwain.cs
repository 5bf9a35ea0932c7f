// Stand-in for VintaSoft.Twain's VSTwain (an outside TWAIN scanning SDK that can't be had here).
// No scanner is attached: the one source it offers is a folder, named by the appSettings key
// "DeviceFolder" (else the folder "devices" beside the program), whose image files named scan*
// (scan.png, scan2.jpg, ...) it acquires, the first by name. The other devices' files there are not its.
using System;
using System.Configuration;
using System.Drawing;
using System.IO;
using System.Linq;

namespace VintaSoft.Twain
{
    public class VSTwain
    {
        private string[] files = new string[0];
        private Image image;

        public bool showUI { get; set; }
        public float resolution { get; set; }
        public int pixelType { get; set; }
        public bool disableAfterAcquire { get; set; }
        public int sourceIndex { get; set; }
        public int errorCode { get; private set; }
        public int sourcesCount { get { return files.Length > 0 ? 1 : 0; } }

        public static string Folder
        {
            get
            {
                string folder = ConfigurationManager.AppSettings["DeviceFolder"];
                return string.IsNullOrEmpty(folder) ? Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices") : folder;
            }
        }

        public void Register(string user, string email, string key) { }

        public void StartDevice()
        {
            files = Directory.Exists(Folder)
                ? Directory.GetFiles(Folder, "scan*").Where(f => ".png.jpg.jpeg.bmp.gif.tif.tiff".Contains(Path.GetExtension(f).ToLowerInvariant())).OrderBy(f => f).ToArray()
                : new string[0];
        }

        public void StopDevice() { }

        public bool SelectSource() { return sourcesCount > 0; }

        public string GetSourceProductName(int index) { return "Folder " + Folder; }

        public void OpenDataSource() { errorCode = sourcesCount > 0 ? 0 : 1; }

        public bool AcquireModal()
        {
            if (sourcesCount == 0) return false;
            using (var bmp = Image.FromFile(files[0])) image = new Bitmap(bmp);
            return true;
        }

        public void DespeckleImage(int index, int a, int b, int c, int d) { }

        public void DetectImageBorder(int index, int a, int b, int c) { }

        public Image GetImage(int index) { return image; }
    }
}
