// Stand-in for the vendor's native CD-burning ActiveX component and the CD writers it drives,
// which can't be had here. CreateObject("Audio_Data_Burner_AX.cAudioDataBurner") finds it by its
// ProgId. The writers are simulated: the environment variable BURNER_DRIVES names a folder, each
// subfolder of it is one writer, listed by its name, which starts with its drive letter
// ("D (CD-RW)"); speeds.txt in it lists the write speeds in KB/s, one a line; its disc/ subfolder
// is what is on the disc (missing or empty: blank). Trays start closed. The component stays in
// trial mode: no key registers it.
namespace AudioDataBurnerStub
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;
    using Audio_Data_Burner_AX;

    [ProgId("Audio_Data_Burner_AX.cAudioDataBurner")]
    public class cAudioDataBurnerStandIn : cAudioDataBurner, IConnectionPointContainer
    {
        private const int ErrBurning = 1, ErrNotReady = 2, ErrNoFiles = 3, ErrNotBlank = 4, ErrCancelled = 5, ErrWrite = 6;

        /// <summary>Burn writes one chunk each tick: the chosen speed's bytes for this time.</summary>
        private const int TickMilliseconds = 100;

        private readonly EventConnectionPoint events = new EventConnectionPoint();
        private readonly List<string> files = new List<string>();
        private readonly HashSet<string> openTrays = new HashSet<string>();
        private string[] cds = new string[0];
        private int[] speeds = new int[0];

        private Timer burnTimer;
        private string[] burnFiles;
        private string burnDisc;
        private int burnIndex;
        private long burnChunk, burnDone, burnTotal;

        public string VolumeID { get; set; }
        public string SystemID { get; set; }
        public string PublisherID { get; set; }
        public string AppID { get; set; }
        public bool EjectAfterWrite { get; set; }

        public int Init(string sKey)
        {
            // Trial mode, whatever the key.
            return 0;
        }

        public void About()
        {
            MessageBox.Show("Audio Data Burner AX\n\nStand-in for the CD-burning component: its writers are the folders under BURNER_DRIVES.", "About");
        }

        public void DisplayRegistration()
        {
            MessageBox.Show("Audio Data Burner AX runs in trial mode and is not registered.", "Registration");
        }

        public int GetCdsX()
        {
            cds = Writers().Select(Path.GetFileName).ToArray();
            return cds.Length;
        }

        public string GetCdsXVal(int lCDIndex)
        {
            return cds[lCDIndex - 1];
        }

        public int GetSpeedsX(string sDrvID)
        {
            speeds = Speeds(Writer(sDrvID));
            return speeds.Length;
        }

        public int GetSpeedsXVal(int lSpeedIndex)
        {
            return speeds[lSpeedIndex - 1];
        }

        public bool FileAdd(string sFileName)
        {
            if (!File.Exists(sFileName) || files.Contains(sFileName))
            {
                return false;
            }
            files.Add(sFileName);
            return true;
        }

        public bool FileRemove(string sFileName)
        {
            return files.Remove(sFileName);
        }

        public bool IsDriveOpened(string sDrvID)
        {
            return openTrays.Contains(Writer(sDrvID) ?? "");
        }

        public int OpenDrive(string sDrvID)
        {
            string writer = Writer(sDrvID);
            return writer != null && openTrays.Add(writer) ? 1 : 0;
        }

        public int CloseDrive(string sDrvID)
        {
            return openTrays.Remove(Writer(sDrvID) ?? "") ? 1 : 0;
        }

        public bool IsDriveReady(string sDrvID)
        {
            string writer = Writer(sDrvID);
            return writer != null && !openTrays.Contains(writer);
        }

        public bool IsEmptyMedia(string sDrvID)
        {
            string writer = Writer(sDrvID);
            return writer != null && !DiscFiles(writer).Any();
        }

        public int DiskSize(string sDrvID)
        {
            string writer = Writer(sDrvID);
            return writer == null ? 0 : (int)DiscFiles(writer).Sum(file => new FileInfo(file).Length);
        }

        /// <summary>
        /// Starts copying the listed files onto the disc at lSpeed KB/s (&amp;HFFFF: the writer's
        /// fastest). Whatever keeps it from burning is reported through the Error event.
        /// </summary>
        public object Burn(string sDrvID, int lSpeed)
        {
            string writer = Writer(sDrvID);
            if (burnTimer != null)
            {
                return Fail(ErrBurning, "A disc is being burned already.");
            }
            if (!IsDriveReady(sDrvID))
            {
                return Fail(ErrNotReady, "The drive is not ready.");
            }
            if (files.Count == 0)
            {
                return Fail(ErrNoFiles, "There are no files to burn.");
            }
            if (!IsEmptyMedia(sDrvID))
            {
                return Fail(ErrNotBlank, "The disc in the drive is not blank.");
            }
            if (lSpeed == 0xFFFF)
            {
                lSpeed = Speeds(writer).DefaultIfEmpty(lSpeed).Max();
            }
            burnFiles = files.ToArray();
            burnDisc = Directory.CreateDirectory(Path.Combine(writer, "disc")).FullName;
            burnIndex = 0;
            burnDone = 0;
            burnTotal = burnFiles.Sum(file => new FileInfo(file).Length);
            burnChunk = (long)lSpeed * 1024 * TickMilliseconds / 1000;
            events.Raise(sink => sink.StartBurning());
            burnTimer = new Timer { Interval = TickMilliseconds };
            burnTimer.Tick += (sender, e) => BurnChunk(writer);
            burnTimer.Start();
            return true;
        }

        public object Cancel()
        {
            if (burnTimer == null)
            {
                return false;
            }
            StopBurn();
            events.Raise(sink => sink.Error(ErrCancelled, "Burning was cancelled."));
            return true;
        }

        private void BurnChunk(string writer)
        {
            try
            {
                for (long budget = burnChunk; budget > 0 && burnIndex < burnFiles.Length;)
                {
                    string source = burnFiles[burnIndex];
                    using (FileStream input = File.OpenRead(source))
                    using (FileStream output = new FileStream(Path.Combine(burnDisc, Path.GetFileName(source)), FileMode.Append))
                    {
                        input.Position = output.Length;
                        byte[] buffer = new byte[Math.Min(budget, input.Length - input.Position)];
                        int read = input.Read(buffer, 0, buffer.Length);
                        output.Write(buffer, 0, read);
                        budget -= read;
                        burnDone += read;
                        if (input.Position >= input.Length)
                        {
                            burnIndex++;
                        }
                    }
                }
            }
            catch (IOException ex)
            {
                StopBurn();
                events.Raise(sink => sink.Error(ErrWrite, ex.Message));
                return;
            }
            events.Raise(sink => sink.BurnProgress((short)(burnTotal == 0 ? 100 : burnDone * 100 / burnTotal)));
            if (burnIndex == burnFiles.Length)
            {
                StopBurn();
                events.Raise(sink => sink.ClosingSession());
                events.Raise(sink => sink.Finished());
                if (EjectAfterWrite)
                {
                    openTrays.Add(writer);
                }
            }
        }

        private void StopBurn()
        {
            burnTimer.Dispose();
            burnTimer = null;
        }

        private object Fail(int errNum, string errDescription)
        {
            events.Raise(sink => sink.Error(errNum, errDescription));
            return false;
        }

        /// <summary>The writers' folders, in the order of their names.</summary>
        private static string[] Writers()
        {
            string root = Environment.GetEnvironmentVariable("BURNER_DRIVES");
            return string.IsNullOrEmpty(root) || !Directory.Exists(root) ? new string[0]
                : Directory.GetDirectories(root).OrderBy(dir => dir, StringComparer.Ordinal).ToArray();
        }

        /// <summary>The folder of the writer with this drive letter, or null.</summary>
        private static string Writer(string sDrvID)
        {
            return string.IsNullOrEmpty(sDrvID) ? null
                : Writers().FirstOrDefault(dir => Path.GetFileName(dir).StartsWith(sDrvID, StringComparison.OrdinalIgnoreCase));
        }

        private static int[] Speeds(string writer)
        {
            string list = writer == null ? null : Path.Combine(writer, "speeds.txt");
            return list == null || !File.Exists(list) ? new int[0]
                : File.ReadAllLines(list).Where(line => line.Trim() != "").Select(line => int.Parse(line.Trim())).ToArray();
        }

        private static IEnumerable<string> DiscFiles(string writer)
        {
            string disc = Path.Combine(writer, "disc");
            return Directory.Exists(disc) ? Directory.GetFiles(disc, "*", SearchOption.AllDirectories) : new string[0];
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(__cAudioDataBurner).GUID)
            {
                throw new COMException("The component has no connection point for this interface.", unchecked((int)0x80040200));
            }
            ppCP = events;
        }

        /// <summary>
        /// The connection point for the __cAudioDataBurner events: it keeps the advised sinks and
        /// calls each of them, in the order they were advised.
        /// </summary>
        private sealed class EventConnectionPoint : IConnectionPoint
        {
            private readonly SortedDictionary<int, __cAudioDataBurner> sinks = new SortedDictionary<int, __cAudioDataBurner>();
            private int lastCookie;

            /// <summary>
            /// A COM connection point answers a sink that lacks the event interface with
            /// CONNECT_E_CANNOTCONNECT; in this stub the cast throws InvalidCastException instead.
            /// </summary>
            public void Advise(object pUnkSink, out int pdwCookie)
            {
                pdwCookie = ++lastCookie;
                sinks.Add(pdwCookie, (__cAudioDataBurner)pUnkSink);
            }

            /// <summary>
            /// An unknown cookie is ignored here, while a COM connection point reports
            /// CONNECT_E_NOCONNECTION, which .NET raises as a COMException.
            /// </summary>
            public void Unadvise(int dwCookie)
            {
                sinks.Remove(dwCookie);
            }

            public void Raise(Action<__cAudioDataBurner> call)
            {
                foreach (__cAudioDataBurner sink in sinks.Values.ToArray())
                {
                    call(sink);
                }
            }

            /// <summary>
            /// These three throw in this stub. A COM connection point returns its interface ID, its
            /// container and an enumerator of its connections.
            /// </summary>
            public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotImplementedException(); }
            public void EnumConnections(out IEnumConnections ppEnum) { throw new NotImplementedException(); }
        }

        /// <summary>
        /// Throws in this stub, whereas a COM connection point container returns an enumerator of
        /// its connection points.
        /// </summary>
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
        public int DeInit() { throw new NotImplementedException(); }
        public Array FilesGet() { throw new NotImplementedException(); }
        public int FilesCount() { throw new NotImplementedException(); }
        public bool IsCDRWriter(string sDrvID) { throw new NotImplementedException(); }
        public int DiskCapacity(string sDrvID) { throw new NotImplementedException(); }
        public int GetSpeeds(string sDrvID, ref VBA.Collection cSpeeds) { throw new NotImplementedException(); }
        public int GetCds(ref VBA.Collection cCds) { throw new NotImplementedException(); }
        public void ShowAboutBox() { throw new NotImplementedException(); }
    }
}
