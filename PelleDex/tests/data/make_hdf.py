#!/usr/bin/python3
"""Makes the small HDF5 test results beside this script (run with /usr/bin/python3: Debian's python3-h5py).

Layout as the program reads it: arrays are written in h5py (C) shape (i, j) and (i, j, k), so that
HDFDataItem.LoadDataSet gives myData2D(i, j) and myData3D(i, j, k) in the same index order
(i = row, the Y direction; j = column, X; k = layer, 0 at the bottom). Animation.GetSlice(data)
gives data(i, j, layer - 1), layer = GeneralSettings.NumericUpDown1 (1-based).

result2d.hdf5  grid of 3 x 4 cells: /Grid/ConnectionX, ConnectionY (4 x 5 corners, x = 10 j, y = 100 + 10 i),
               Latitude, Longitude (4 x 5), WaterPoints2D (3 x 4, int, cell (2, 3) land = 0),
               /Time/Time_0000n (6 values y m d h min s, n = 1..3, hourly from 2020-01-01 00:00),
               /Results/velocity U|velocity V|water level/<name>_0000n (3 x 4):
               U = n, V = -n (the same everywhere), water level = n + i / 10 + j / 100.
result3d.hdf5  the same grid, 2 layers, 2 instants: /Grid/Bathymetry (3 x 4, 5 + i),
               /Grid/OpenPoints/OpenPoints_0000n (3 x 4 x 2, int, all 1),
               /Grid/VerticalZ/Vertical_0000n (3 x 4 x 3 faces: -(5 + i) (1 - f / 2) + n / 10),
               /Time/Time_0000n, /Results/temperature/temperature_0000n (3 x 4 x 2: 10 n + k).
swat.hdf5      3 subbasins, 3 instants (daily from 2020-01-01): /Results/Flow/Flow_0000n (Subbasin s at
               position s - 1: Flow = s / 10 + (n - 1) / 4, values within 0..1),
               /Results/Sediment/Sediment_0000n (1 - Flow), /Time/Time_0000n.
swat.shp/.shx/.dbf  3 square polygons (10 x 10) at (0,0), (10,0), (0,10), field Subbasin = 2, 3, 1.
"""
import os
import struct
import numpy as np
import h5py

HERE = os.path.dirname(os.path.abspath(__file__))


def time_group(f, n, step_hours):
    for t in range(1, n + 1):
        h = (t - 1) * step_hours
        f["/Time/Time_%05d" % t] = np.array([2020, 1, 1 + h // 24, h % 24, 0, 0], dtype=np.float64)


def grid(f):
    i, j = np.mgrid[0:4, 0:5]
    f["/Grid/ConnectionX"] = (10.0 * j).astype(np.float32)
    f["/Grid/ConnectionY"] = (100.0 + 10.0 * i).astype(np.float32)
    f["/Grid/Longitude"] = (-9.0 + 0.1 * j).astype(np.float32)
    f["/Grid/Latitude"] = (38.0 + 0.1 * i).astype(np.float32)


def result2d():
    with h5py.File(os.path.join(HERE, "result2d.hdf5"), "w") as f:
        grid(f)
        wp = np.ones((3, 4), dtype=np.int32)
        wp[2, 3] = 0
        f["/Grid/WaterPoints2D"] = wp
        time_group(f, 3, 1)
        i, j = np.mgrid[0:3, 0:4]
        for n in range(1, 4):
            f["/Results/velocity U/velocity U_%05d" % n] = np.full((3, 4), n, dtype=np.float32)
            f["/Results/velocity V/velocity V_%05d" % n] = np.full((3, 4), -n, dtype=np.float32)
            f["/Results/water level/water level_%05d" % n] = (n + i / 10.0 + j / 100.0).astype(np.float32)


def result3d():
    with h5py.File(os.path.join(HERE, "result3d.hdf5"), "w") as f:
        grid(f)
        i, j, k = np.mgrid[0:3, 0:4, 0:2]
        fi, fj, ff = np.mgrid[0:3, 0:4, 0:3]
        f["/Grid/Bathymetry"] = (5.0 + np.mgrid[0:3, 0:4][0]).astype(np.float32)
        time_group(f, 2, 1)
        for n in range(1, 3):
            f["/Grid/OpenPoints/OpenPoints_%05d" % n] = np.ones((3, 4, 2), dtype=np.int32)
            f["/Grid/VerticalZ/Vertical_%05d" % n] = (-(5.0 + fi) * (1 - ff / 2.0) + n / 10.0).astype(np.float32)
            f["/Results/temperature/temperature_%05d" % n] = (10.0 * n + k + 0 * i).astype(np.float32)


def swat():
    with h5py.File(os.path.join(HERE, "swat.hdf5"), "w") as f:
        time_group(f, 3, 24)
        s = np.arange(1, 4)
        for n in range(1, 4):
            flow = (s / 10.0 + (n - 1) / 4.0).astype(np.float32)
            f["/Results/Flow/Flow_%05d" % n] = flow
            f["/Results/Sediment/Sediment_%05d" % n] = (1 - flow).astype(np.float32)


def shapefile():
    squares = [(0, 0), (10, 0), (0, 10)]
    subbasins = [2, 3, 1]
    records = []
    for x, y in squares:
        ring = [(x, y), (x, y + 10), (x + 10, y + 10), (x + 10, y), (x, y)]  # clockwise: outer ring
        content = struct.pack("<i4d2ii", 5, x, y, x + 10, y + 10, 1, len(ring), 0)
        content += b"".join(struct.pack("<2d", px, py) for px, py in ring)
        records.append(content)
    box = (0.0, 0.0, 20.0, 20.0)

    def header(length_bytes):
        return struct.pack(">7i", 9994, 0, 0, 0, 0, 0, length_bytes // 2) + \
            struct.pack("<2i8d", 1000, 5, *box, 0, 0, 0, 0)

    shp = b""
    shx = b""
    offset = 100
    for n, content in enumerate(records, 1):
        shx += struct.pack(">2i", offset // 2, len(content) // 2)
        shp += struct.pack(">2i", n, len(content) // 2) + content
        offset += 8 + len(content)
    base = os.path.join(HERE, "swat")
    with open(base + ".shp", "wb") as f:
        f.write(header(100 + len(shp)) + shp)
    with open(base + ".shx", "wb") as f:
        f.write(header(100 + len(shx)) + shx)
    field = struct.pack("<11sc4xBB14x", b"Subbasin", b"N", 4, 0)
    dbf = struct.pack("<BBBBiHH20x", 3, 120, 1, 1, len(subbasins), 32 + 32 + 1, 1 + 4)
    dbf += field + b"\r"
    dbf += b"".join(b" " + ("%4d" % s).encode() for s in subbasins) + b"\x1a"
    with open(base + ".dbf", "wb") as f:
        f.write(dbf)


if __name__ == "__main__":
    result2d()
    result3d()
    swat()
    shapefile()
