namespace GTA_DIC_7.My
{
    // Form2's My.Computer and My.Forms are those of the Visual Basic part, so that Form2 and Form4 share one default Form4.
    internal static class MyProject
    {
        internal static global::My.MyComputer Computer
        {
            get
            {
                return global::My.MyProject.Computer;
            }
        }

        internal static global::My.MyProject.MyForms Forms
        {
            get
            {
                return global::My.MyProject.Forms;
            }
        }
    }
}
