// Stand-in for ActiveX activation, which Mono's AxHost does not do. Compiled into the wrapper's
// assembly: CreateHandle makes no window; it creates the stand-in SoundVolume as the wrapper's control
// and hands it the event multicaster as its event sink; Dispose lets the control go.
namespace AxSOUNDVOLUMELib
{
    public partial class AxSoundVolume
    {
        protected override void CreateHandle()
        {
            if (this.ocx == null)
            {
                SOUNDVOLUMELib.SoundVolume control = new SOUNDVOLUMELib.SoundVolume();
                this.ocx = control;
                control.Advise(new AxSoundVolumeEventMulticaster(this));
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && this.ocx != null)
            {
                ((SOUNDVOLUMELib.SoundVolume)this.ocx).Unadvise();
            }
            base.Dispose(disposing);
        }
    }
}
