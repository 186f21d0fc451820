namespace JallaTor.Properties
{
    /// <summary>
    /// Strongly typed access to the images in Resources.resx.
    /// </summary>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    internal class Resources
    {
        private static global::System.Resources.ResourceManager resourceMan;

        internal static global::System.Resources.ResourceManager ResourceManager
        {
            get
            {
                if (object.ReferenceEquals(resourceMan, null))
                {
                    resourceMan = new global::System.Resources.ResourceManager("JallaTor.Properties.Resources", typeof(Resources).Assembly);
                }
                return resourceMan;
            }
        }

        internal static global::System.Drawing.Bitmap menu_sale
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("menu_sale"))); }
        }

        internal static global::System.Drawing.Bitmap menu_authonly
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("menu_authonly"))); }
        }

        internal static global::System.Drawing.Bitmap menu_credit
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("menu_credit"))); }
        }

        internal static global::System.Drawing.Bitmap menu_void
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("menu_void"))); }
        }

        internal static global::System.Drawing.Bitmap menu_postauth
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("menu_postauth"))); }
        }

        internal static global::System.Drawing.Bitmap menu_capture
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("menu_capture"))); }
        }

        internal static global::System.Drawing.Bitmap menu_check
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("menu_check"))); }
        }

        internal static global::System.Drawing.Bitmap green_nb
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("green_nb"))); }
        }

        internal static global::System.Drawing.Bitmap ylw_1
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("ylw_1"))); }
        }

        internal static global::System.Drawing.Bitmap blue_1
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("blue_1"))); }
        }

        internal static global::System.Drawing.Bitmap responseApproved
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("responseApproved"))); }
        }

        internal static global::System.Drawing.Bitmap responseDeclined
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("responseDeclined"))); }
        }

        internal static global::System.Drawing.Bitmap micrKeyboard
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("micrKeyboard"))); }
        }

        internal static global::System.Drawing.Bitmap checkScannerAnimation
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("checkScannerAnimation"))); }
        }

        internal static global::System.Drawing.Bitmap arrow_down_gray
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("arrow_down_gray"))); }
        }

        internal static global::System.Drawing.Bitmap arrow_left_gray
        {
            get { return ((global::System.Drawing.Bitmap)(ResourceManager.GetObject("arrow_left_gray"))); }
        }
    }
}
