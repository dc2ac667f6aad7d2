namespace AxSOUNDVOLUMELib
{
    /// <summary>
    /// Event multicaster class for AxSoundVolume
    /// Typically, this class receives COM events and fires
    /// appropriate .NET events.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxSoundVolumeEventMulticaster : SOUNDVOLUMELib._DSoundVolumeEvents
    {

        private AxSoundVolume parent;

        /// <summary>
        /// Constructor
        /// </summary>
        public AxSoundVolumeEventMulticaster(AxSoundVolume parent)
        {
            // Must be non-null: it is stored unchecked and first dereferenced when the COM event
            // arrives.
            this.parent = parent;
        }

        /// <summary>
        /// Receives and redirects the DeviceChanged event.
        /// </summary>
        public virtual void DeviceChanged()
        {
            // Raise the .NET event
            System.EventArgs e = new System.EventArgs();
            // The wrapper control is passed as sender, so handlers see the AxSoundVolume, not this
            // multicaster.
            parent.RaiseOnDeviceChanged(parent, e);
        }

    }

    /// <summary>
    /// Windows Forms wrapper for the SoundVolume control: each member hands on to the control.
    /// </summary>
    public partial class AxSoundVolume : System.Windows.Forms.AxHost
    {

        private SOUNDVOLUMELib._DSoundVolume ocx;

        /// <summary>
        /// Constructor
        /// </summary>
        public AxSoundVolume() :
                base("d3cde7d3-dbf7-4d62-8f0a-0262f02561b6")
        {
        }

        /// <summary>
        /// Raised when an audio device is inserted or removed.
        /// </summary>
        public event System.EventHandler DeviceChanged;

        public virtual void InitControl()
        {
            this.ocx.InitControl();
        }

        public virtual bool IsVistaWindows7()
        {
            return this.ocx.IsVistaWindows7();
        }

        public virtual void RefreshDevices()
        {
            this.ocx.RefreshDevices();
        }

        public virtual int W7GetMicrophonesCount()
        {
            return this.ocx.W7GetMicrophonesCount();
        }

        public virtual string W7GetMicrophonesName(int index)
        {
            return this.ocx.W7GetMicrophonesName(index);
        }

        public virtual int W7GetSpeakersCount()
        {
            return this.ocx.W7GetSpeakersCount();
        }

        public virtual string W7GetSpeakersName(int index)
        {
            return this.ocx.W7GetSpeakersName(index);
        }

        public virtual void W7SetCurrentDevice(string name)
        {
            this.ocx.W7SetCurrentDevice(name);
        }

        public virtual double W7GetDeviceVolume()
        {
            return this.ocx.W7GetDeviceVolume();
        }

        public virtual void W7SetDeviceVolume(double volume)
        {
            this.ocx.W7SetDeviceVolume(volume);
        }

        public virtual double W7GetDeviceLeftBalance()
        {
            return this.ocx.W7GetDeviceLeftBalance();
        }

        public virtual void W7SetDeviceLeftBalance(double balance)
        {
            this.ocx.W7SetDeviceLeftBalance(balance);
        }

        public virtual double W7GetDeviceRightBalance()
        {
            return this.ocx.W7GetDeviceRightBalance();
        }

        public virtual void W7SetDeviceRightBalance(double balance)
        {
            this.ocx.W7SetDeviceRightBalance(balance);
        }

        public virtual bool W7GetDeviceMute()
        {
            return this.ocx.W7GetDeviceMute();
        }

        public virtual void W7SetDeviceMute(bool mute)
        {
            this.ocx.W7SetDeviceMute(mute);
        }

        /// <summary>
        /// Raises DeviceChanged; called by the event multicaster.
        /// </summary>
        internal void RaiseOnDeviceChanged(object sender, System.EventArgs e)
        {
            if (this.DeviceChanged != null)
            {
                this.DeviceChanged(sender, e);
            }
        }
    }
}
