namespace AxActiveBarLibrary
{
    /// <summary>
    /// The ActiveX host AxActiveBar derives from: Mono's System.Windows.Forms.AxHost cannot create
    /// a window, so the managed host of stubs/ActiveBar takes its place and hosts the managed
    /// ActiveBar control.
    /// </summary>
    public abstract class AxHost : ActiveBar.ManagedAxHost
    {
        protected AxHost(string clsid) : base(clsid)
        {
        }
    }
}
