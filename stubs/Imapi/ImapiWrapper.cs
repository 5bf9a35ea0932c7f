// Stand-in for the vbAccelerator IMAPI wrapper (vbAccelerator.Components.ImapiWrapper), which
// burns CDs through Windows IMAPI. Here the recorder is a folder: the folder that the
// "CDRecorderFolder" application setting names (appSettings in the program's .config file) is the
// one recorder, a disc is "present and writable" when that folder can be written, and burning
// copies the files staged on the Joliet disc master into it. With no setting there is no recorder.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Configuration;
using System.IO;

namespace vbAccelerator.Components.ImapiWrapper
{
    [Flags]
    public enum MEDIA_FLAGS { MEDIA_WRITABLE = 4 }

    /// <summary>What a recorder holds.</summary>
    public class MediaDetails
    {
        internal MediaDetails(bool present, MEDIA_FLAGS flags) { MediaPresent = present; MediaFlags = flags; }
        public bool MediaPresent { get; }
        public MEDIA_FLAGS MediaFlags { get; }
    }

    /// <summary>A recorder: the folder that stands for the drive.</summary>
    public class DiscRecorder
    {
        readonly string folder;
        bool open;

        internal DiscRecorder(string folder) { this.folder = folder; }

        public string DriveLetter { get { return folder; } }
        public string PnPID { get { return "FOLDER\\" + folder; } }
        public string Vendor { get { return "Folder"; } }
        public string Product { get { return "Disc recorder"; } }
        public string Revision { get { return "1.0"; } }

        /// <summary>Takes the recorder for this program alone.</summary>
        public void OpenExclusive()
        {
            if (open) throw new InvalidOperationException("The recorder is already open.");
            open = true;
        }

        public void CloseExclusive() { open = false; }

        /// <summary>A disc is present when the folder exists, and writable when a file can be made in it.</summary>
        public MediaDetails GetMediaDetails()
        {
            if (!Directory.Exists(folder)) return new MediaDetails(false, 0);
            string probe = Path.Combine(folder, ".write-test-" + Guid.NewGuid().ToString("N"));
            try
            {
                File.WriteAllText(probe, "");
                File.Delete(probe);
                return new MediaDetails(true, MEDIA_FLAGS.MEDIA_WRITABLE);
            }
            catch (UnauthorizedAccessException) { return new MediaDetails(true, 0); }
            catch (IOException) { return new MediaDetails(true, 0); }
        }

        internal void Write(IEnumerable<KeyValuePair<string, string>> files)
        {
            foreach (KeyValuePair<string, string> file in files)
            {
                string target = Path.Combine(folder, file.Key);
                Directory.CreateDirectory(Path.GetDirectoryName(target));
                File.Copy(file.Value, target, true);
            }
        }
    }

    /// <summary>The recorders of the machine, and the one in use.</summary>
    public class DiscRecorders : IEnumerable
    {
        readonly List<DiscRecorder> recorders = new List<DiscRecorder>();

        internal DiscRecorders()
        {
            string folder = ConfigurationManager.AppSettings["CDRecorderFolder"];
            if (!string.IsNullOrEmpty(folder)) recorders.Add(new DiscRecorder(Path.GetFullPath(folder)));
        }

        public int Count { get { return recorders.Count; } }
        public DiscRecorder this[int index] { get { return recorders[index]; } }
        public DiscRecorder ActiveDiscRecorder { get; set; }
        public IEnumerator GetEnumerator() { return recorders.GetEnumerator(); }
    }

    /// <summary>A folder on the disc being staged.</summary>
    public class JolietDiscMasterStorage
    {
        readonly string path;
        readonly JolietDiscMaster master;

        internal JolietDiscMasterStorage(JolietDiscMaster master, string path) { this.master = master; this.path = path; }

        /// <summary>Stages a file to be written under the given name (a path on the disc may hold folders).</summary>
        public void AddFile(string fileName, string nameOnDisc)
        {
            if (!File.Exists(fileName)) throw new FileNotFoundException("The file to add to the disc does not exist.", fileName);
            master.Files[Path.Combine(path, nameOnDisc)] = Path.GetFullPath(fileName);
        }
    }

    /// <summary>Stages the files of a data disc (Joliet file system).</summary>
    public class JolietDiscMaster
    {
        internal readonly Dictionary<string, string> Files = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);

        internal JolietDiscMaster() { RootStorage = new JolietDiscMasterStorage(this, ""); }

        public JolietDiscMasterStorage RootStorage { get; }

        /// <summary>Hands the staged files to the disc master, ready to record.</summary>
        public void AddData() { Staged = true; }

        internal bool Staged;

        internal void ClearData() { Files.Clear(); Staged = false; }
    }

    /// <summary>Burns discs.</summary>
    public class DiscMaster : IDisposable
    {
        JolietDiscMaster joliet;

        public DiscMaster() { DiscRecorders = new DiscRecorders(); }

        public DiscRecorders DiscRecorders { get; }

        /// <summary>The master for data discs.</summary>
        public JolietDiscMaster JolietDiscMaster()
        {
            if (joliet == null) joliet = new JolietDiscMaster();
            return joliet;
        }

        /// <summary>Writes the staged files to the active recorder; a simulation only checks them.</summary>
        public void RecordDisc(bool simulate, bool ejectAfterBurn)
        {
            DiscRecorder recorder = DiscRecorders.ActiveDiscRecorder;
            if (recorder == null) throw new InvalidOperationException("No disc recorder is active.");
            if (joliet == null || !joliet.Staged) throw new InvalidOperationException("No data has been added to the disc.");
            if ((recorder.GetMediaDetails().MediaFlags & MEDIA_FLAGS.MEDIA_WRITABLE) == 0) throw new IOException("The disc cannot be written to.");
            if (!simulate) recorder.Write(joliet.Files);
            joliet.ClearData();
        }

        public void Dispose() { joliet = null; }
    }
}
