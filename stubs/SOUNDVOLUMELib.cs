// Stand-in for the SoundVolume ActiveX control and the audio devices behind it, which can't be had
// here. The devices are kept in a plain text file, one a line: "microphone" or "speaker", the channel
// count and the name, comma-separated, the name last. The file is SOUNDVOLUME_DEVICES, else
// devices.txt beside the program.
namespace SOUNDVOLUMELib
{
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;

    /// <summary>
    /// The control's interface, as the wrapper AxSoundVolume calls it.
    /// </summary>
    public interface _DSoundVolume
    {
        void InitControl();
        bool IsVistaWindows7();
        void RefreshDevices();
        int W7GetMicrophonesCount();
        string W7GetMicrophonesName(int index);
        int W7GetSpeakersCount();
        string W7GetSpeakersName(int index);
        void W7SetCurrentDevice(string name);
        double W7GetDeviceVolume();
        void W7SetDeviceVolume(double volume);
        double W7GetDeviceLeftBalance();
        void W7SetDeviceLeftBalance(double balance);
        double W7GetDeviceRightBalance();
        void W7SetDeviceRightBalance(double balance);
        bool W7GetDeviceMute();
        void W7SetDeviceMute(bool mute);
    }

    /// <summary>
    /// The control's events.
    /// </summary>
    public interface _DSoundVolumeEvents
    {
        void DeviceChanged();
    }

    /// <summary>
    /// The control: the devices of the list, each with its levels and mute.
    /// </summary>
    public class SoundVolume : _DSoundVolume
    {
        private class Device
        {
            public string Line, Kind, Name;
            public int Channels;
            public double Volume = 1, Left = 1, Right = 1;
            public bool Mute;
        }

        private List<Device> devices = new List<Device>();
        private string[] listed = new string[0];
        private Device current;
        private string path;
        private _DSoundVolumeEvents sink;
        private System.Windows.Forms.Timer watch;

        /// <summary>
        /// Takes the sink that receives the control's events.
        /// </summary>
        public void Advise(_DSoundVolumeEvents sink)
        {
            this.sink = sink;
        }

        /// <summary>
        /// Lets the sink go and stops watching the device list.
        /// </summary>
        public void Unadvise()
        {
            this.sink = null;
            if (watch != null)
            {
                watch.Stop();
            }
        }

        private string[] ReadList()
        {
            if (!File.Exists(path))
            {
                return new string[0];
            }
            return File.ReadAllLines(path).Select(l => l.Trim()).Where(l => l.Length > 0).ToArray();
        }

        public void InitControl()
        {
            path = System.Environment.GetEnvironmentVariable("SOUNDVOLUME_DEVICES")
                ?? Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "devices.txt");
            RefreshDevices();
            // Polled on the calling thread's message loop, so the event arrives on that thread.
            watch = new System.Windows.Forms.Timer();
            watch.Interval = 500;
            watch.Tick += (s, e) =>
            {
                string[] now = ReadList();
                if (!now.SequenceEqual(listed))
                {
                    listed = now;
                    if (sink != null)
                    {
                        sink.DeviceChanged();
                    }
                }
            };
            watch.Start();
        }

        public bool IsVistaWindows7()
        {
            return true;
        }

        public void RefreshDevices()
        {
            listed = ReadList();
            devices = listed.Select(line => devices.FirstOrDefault(d => d.Line == line) ?? Parse(line)).ToList();
        }

        private static Device Parse(string line)
        {
            string[] parts = line.Split(new[] { ',' }, 3);
            return new Device { Line = line, Kind = parts[0].Trim(), Channels = int.Parse(parts[1]), Name = parts[2].Trim() };
        }

        private List<Device> Of(string kind)
        {
            return devices.Where(d => d.Kind == kind).ToList();
        }

        public int W7GetMicrophonesCount()
        {
            return Of("microphone").Count;
        }

        public string W7GetMicrophonesName(int index)
        {
            return Of("microphone")[index].Name;
        }

        public int W7GetSpeakersCount()
        {
            return Of("speaker").Count;
        }

        public string W7GetSpeakersName(int index)
        {
            return Of("speaker")[index].Name;
        }

        public void W7SetCurrentDevice(string name)
        {
            current = devices.FirstOrDefault(d => d.Name == name);
        }

        public double W7GetDeviceVolume()
        {
            return current.Volume;
        }

        public void W7SetDeviceVolume(double volume)
        {
            current.Volume = volume;
        }

        // A device with one channel has no balance.
        public double W7GetDeviceLeftBalance()
        {
            return current.Channels > 1 ? current.Left : -1;
        }

        public void W7SetDeviceLeftBalance(double balance)
        {
            if (current.Channels > 1)
            {
                current.Left = balance;
            }
        }

        public double W7GetDeviceRightBalance()
        {
            return current.Channels > 1 ? current.Right : -1;
        }

        public void W7SetDeviceRightBalance(double balance)
        {
            if (current.Channels > 1)
            {
                current.Right = balance;
            }
        }

        public bool W7GetDeviceMute()
        {
            return current.Mute;
        }

        public void W7SetDeviceMute(bool mute)
        {
            current.Mute = mute;
        }
    }
}
