using System;

namespace JallaTor
{
    /// <summary>
    /// The configured card swiper. MyCaller is the id of the form now using it.
    /// </summary>
    public class MySwiper
    {
        private string swiperName = "";
        public string SwiperName
        {
            get { return swiperName; }
            set { swiperName = value; }
        }

        private string portName = "";
        public string PortName
        {
            get { return portName; }
            set { portName = value; }
        }

        private string myCaller = "";
        public string MyCaller
        {
            get { return myCaller; }
            set { myCaller = value; }
        }
    }
}
