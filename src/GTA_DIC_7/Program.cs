namespace GTA_DIC_7
{
    using System;

    internal static class Program
    {
        // 'Ausfahrt' hides Form2, which ends ShowDialog and with it the program.
        [STAThread]
        private static void Main()
        {
            new Form2().ShowDialog();
        }
    }
}
