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
}
