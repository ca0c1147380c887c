// Stand-in for the infrared component (the COM server behind VeldaNor.clsActiveRed) and its
// device, which can't be had here. There is no COM: VB's CreateObject finds this class by its
// ProgId. The folder that the environment variable ACTIVERED_LINK names plays the infrared link:
// infrared is there when the variable is set, a device is in range while the folder exists, a sent
// file is copied into it, and a file put into it is received.
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;
using System.Windows.Forms;
using VeldaNor;

namespace ActiveRedStub
{
    [ProgId("VeldaNor.clsActiveRed")]
    public class clsActiveRed : VeldaNor.clsActiveRed, IConnectionPointContainer, IConnectionPoint
    {
        // A file being written into the folder carries this suffix until it is whole.
        private const string PartSuffix = ".partial";
        private const int Chunks = 20;
        private const int ChunkPauseMs = 75;
        private const int ReceivingEventMs = 250;
        private const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);

        private readonly __clsActiveRed_Event provider;
        private readonly SortedList<int, __clsActiveRed> sinks = new SortedList<int, __clsActiveRed>();
        private readonly System.Windows.Forms.Timer refreshTimer = new System.Windows.Forms.Timer { Interval = 1000 };
        private int lastCookie;
        private bool deviceWasAvailable;
        private bool cancel;
        private ActiveRedSendReceiveState state = ActiveRedSendReceiveState.arsrs_NONE;

        public clsActiveRed()
        {
            // As the runtime does for a COM object: the provider that the event interface names,
            // with this object as its connection point container.
            var eventInterface = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(__clsActiveRed_Event), typeof(ComEventInterfaceAttribute));
            provider = (__clsActiveRed_Event)Activator.CreateInstance(eventInterface.EventProvider, this);
            deviceWasAvailable = DeviceAvailable;
            refreshTimer.Tick += delegate { RefreshDevice(); };
            refreshTimer.Start();
        }

        private static string Link
        {
            get { return Environment.GetEnvironmentVariable("ACTIVERED_LINK"); }
        }

        public bool InfraredAvailable
        {
            get { return !string.IsNullOrEmpty(Link); }
        }

        public bool DeviceAvailable
        {
            get { return InfraredAvailable && Directory.Exists(Link); }
        }

        public ActiveRedSendReceiveState SendReceiveState
        {
            get { return state; }
        }

        public bool AutoRefreshDevice
        {
            get { return refreshTimer.Enabled; }
            set
            {
                refreshTimer.Enabled = value;
                Raise(sink => sink.PropertyChanged("AutoRefreshDevice"));
            }
        }

        public bool RefreshDevice()
        {
            bool available = DeviceAvailable;
            if (available != deviceWasAvailable)
            {
                deviceWasAvailable = available;
                Raise(sink => sink.DeviceAvailableChanged());
            }
            return available;
        }

        public void CancelSendReceive()
        {
            cancel = true;
        }

        public void ShowAbout()
        {
            MessageBox.Show("Stand-in for the infrared component: the folder named by ACTIVERED_LINK plays the infrared link.", "About");
        }

        public ActiveRedSendFileResult SendFile(string File, bool Hide_IR_TaskbarIcon = true)
        {
            if (state != ActiveRedSendReceiveState.arsrs_NONE)
                return ActiveRedSendFileResult.arsfr_BUSY;
            if (!InfraredAvailable)
                return ActiveRedSendFileResult.arsfr_ERRSYSTEM;
            FileStream input;
            try
            {
                input = new FileStream(File, FileMode.Open, FileAccess.Read);
            }
            catch (Exception)
            {
                return ActiveRedSendFileResult.arsfr_ERRFILE;
            }
            using (input)
            {
                if (!DeviceAvailable)
                    return ActiveRedSendFileResult.arsfr_ERRNODEVICE;
                state = ActiveRedSendReceiveState.arsrs_SENDING;
                cancel = false;
                string target = Path.Combine(Link, Path.GetFileName(File));
                string part = target + PartSuffix;
                try
                {
                    ActiveRedSendFileResult result = Send(input, part);
                    if (result == ActiveRedSendFileResult.arsfr_SUCCESS)
                    {
                        System.IO.File.Delete(target);
                        System.IO.File.Move(part, target);
                    }
                    return result;
                }
                finally
                {
                    if (System.IO.File.Exists(part))
                        System.IO.File.Delete(part);
                    state = ActiveRedSendReceiveState.arsrs_NONE;
                }
            }
        }

        private ActiveRedSendFileResult Send(Stream input, string part)
        {
            Raise(sink => sink.Sending(ActiveRedSendFileState.arsfs_PREPARE, 0, ref cancel));
            Raise(sink => sink.Sending(ActiveRedSendFileState.arsfs_CONNECT, 0, ref cancel));
            long length = input.Length;
            long sent = 0;
            var chunk = new byte[Math.Max(1, (length + Chunks - 1) / Chunks)];
            using (var output = new FileStream(part, FileMode.Create))
            {
                do
                {
                    Pause(ChunkPauseMs);
                    if (cancel)
                        return ActiveRedSendFileResult.arsfr_CANCEL;
                    if (!Directory.Exists(Link))
                        return ActiveRedSendFileResult.arsfr_CANCELERROR;
                    int read = input.Read(chunk, 0, chunk.Length);
                    output.Write(chunk, 0, read);
                    sent += read;
                    int percent = length == 0 ? 100 : (int)(sent * 100 / length);
                    Raise(sink => sink.Sending(ActiveRedSendFileState.arsfs_SEND, percent, ref cancel));
                } while (sent < length);
            }
            return cancel ? ActiveRedSendFileResult.arsfr_CANCEL : ActiveRedSendFileResult.arsfr_SUCCESS;
        }

        public ActiveRedReceiveFileResult ReceiveFile(bool Hide_IR_TaskbarIcon = true)
        {
            if (state != ActiveRedSendReceiveState.arsrs_NONE)
                return ActiveRedReceiveFileResult.arrfr_BUSY;
            if (!InfraredAvailable)
                return ActiveRedReceiveFileResult.arrfr_ERRSYSTEM;
            state = ActiveRedSendReceiveState.arsrs_RECEIVING;
            cancel = false;
            try
            {
                var clock = Stopwatch.StartNew();
                long nextEvent = 0;
                string file;
                while ((file = WholeFile()) == null)
                {
                    if (clock.ElapsedMilliseconds >= nextEvent)
                    {
                        int waited = (int)clock.ElapsedMilliseconds;
                        Raise(sink => sink.Receiving(Directory.Exists(Link), waited, ref cancel));
                        nextEvent += ReceivingEventMs;
                    }
                    if (cancel)
                        return ActiveRedReceiveFileResult.arrfr_CANCEL;
                    Pause(25);
                }
                string received = Path.GetTempFileName();
                System.IO.File.Copy(file, received, true);
                System.IO.File.Delete(file);
                bool deleteFile = false;
                Raise(sink => sink.Received(received, Path.GetFileName(file), ref deleteFile));
                if (deleteFile)
                    System.IO.File.Delete(received);
                return ActiveRedReceiveFileResult.arrfr_SUCCESS;
            }
            finally
            {
                state = ActiveRedSendReceiveState.arsrs_NONE;
            }
        }

        // The first file in the folder that is not still being written.
        private static string WholeFile()
        {
            if (!Directory.Exists(Link))
                return null;
            foreach (string file in Directory.GetFiles(Link))
                if (!file.EndsWith(PartSuffix))
                    return file;
            return null;
        }

        // Runs on the caller's thread, letting the message loop run meanwhile.
        private static void Pause(int milliseconds)
        {
            var clock = Stopwatch.StartNew();
            while (clock.ElapsedMilliseconds < milliseconds)
            {
                Application.DoEvents();
                Thread.Sleep(10);
            }
        }

        // Calls each advised sink through the source interface, as a COM server fires an event.
        private void Raise(Action<__clsActiveRed> call)
        {
            foreach (__clsActiveRed sink in new List<__clsActiveRed>(sinks.Values))
                call(sink);
        }

        public event __clsActiveRed_PropertyChangedEventHandler PropertyChanged
        {
            add { provider.PropertyChanged += value; }
            remove { provider.PropertyChanged -= value; }
        }

        public event __clsActiveRed_DeviceAvailableChangedEventHandler DeviceAvailableChanged
        {
            add { provider.DeviceAvailableChanged += value; }
            remove { provider.DeviceAvailableChanged -= value; }
        }

        public event __clsActiveRed_SendingEventHandler Sending
        {
            add { provider.Sending += value; }
            remove { provider.Sending -= value; }
        }

        public event __clsActiveRed_ReceivingEventHandler Receiving
        {
            add { provider.Receiving += value; }
            remove { provider.Receiving -= value; }
        }

        public event __clsActiveRed_ReceivedEventHandler Received
        {
            add { provider.Received += value; }
            remove { provider.Received -= value; }
        }

        /// <summary>
        /// This stub throws, while a COM connection point container gives an enumerator over its
        /// connection points.
        /// </summary>
        void IConnectionPointContainer.EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        void IConnectionPointContainer.FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(__clsActiveRed).GUID)
                throw new COMException("No connection point for this interface.", CONNECT_E_NOCONNECTION);
            ppCP = this;
        }

        void IConnectionPoint.GetConnectionInterface(out Guid pIID)
        {
            // This throws here, where a COM connection point gives the IID of its source
            // interface.
            throw new NotImplementedException();
        }

        void IConnectionPoint.GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
        {
            // This throws here, where a COM connection point gives back the container it belongs
            // to.
            throw new NotImplementedException();
        }

        void IConnectionPoint.Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            // The cast throws InvalidCastException for a sink that lacks the source interface,
            // where COM Advise fails with CONNECT_E_CANNOTCONNECT.
            sinks.Add(pdwCookie, (__clsActiveRed)pUnkSink);
        }

        void IConnectionPoint.Unadvise(int dwCookie)
        {
            // An unknown cookie is ignored here, whereas COM Unadvise fails with
            // CONNECT_E_NOCONNECTION.
            sinks.Remove(dwCookie);
        }

        void IConnectionPoint.EnumConnections(out IEnumConnections ppEnum)
        {
            throw new NotImplementedException();
        }
    }
}
