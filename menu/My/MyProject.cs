using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.Devices;

namespace menu.My {
    /// <summary>
    /// What a VB project's My namespace gives: the computer (its registry) and the application (its
    /// assembly information), from the VB runtime's own classes.
    /// </summary>
    internal static class MyProject {
        internal static readonly Computer Computer = new Computer();
        internal static readonly ApplicationBase Application = new ApplicationBase();
    }
}
