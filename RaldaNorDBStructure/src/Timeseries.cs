using NpgsqlTypes;
using System;

namespace RaldaNor.DB_Structure
{
    /// <summary>
    /// 日期时间的数据
    /// </summary>
    public struct Timeseries
    {
        /// <summary>
        /// 日期时间
        /// </summary>
        public System.DateTime Data;
        /// <summary>
        /// 数值
        /// </summary>
        public double Value;
    }
}
