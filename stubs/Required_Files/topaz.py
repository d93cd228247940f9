# Shared code of the terrain analysis stand-ins (demanly.exe, dednm.exe, raspro.exe, rasfor.exe,
# convdem.exe, utms.exe). No terrain modelling: flow runs to the lowest way off the grid, found by
# flooding from the edge; everything written is derived from the working folder's own files.
import heapq
import itertools
import os


def find(name):
    """The file in the current folder that name names, without regard to case."""
    for f in os.listdir("."):
        if f.lower() == name.lower():
            return f
    return name


def read_grid(name):
    with open(find(name)) as f:
        lines = f.read().splitlines()
    header = lines[:6]
    rows = [[float(v) for v in line.split()] for line in lines[6:] if line.strip()]
    return header, rows


def header_value(header, i):
    return float(header[i].split()[1])


def write_grid(name, header, rows):
    with open(find(name), "w") as f:
        f.write("\n".join(header) + "\n")
        for row in rows:
            f.write(" ".join(fmt(v) for v in row) + "\n")


def fmt(v):
    return str(int(v)) if float(v).is_integer() else "%.2f" % v


def dem():
    return read_grid("tmpdem1.dat" if os.path.exists(find("tmpdem1.dat")) else "dem.asc")


def down(r, c, code):
    """The cell that (r, c) drains to; codes 1 to 9 as on a keypad read top down, 5 none."""
    return r + (code - 1) // 3 - 1, c + (code - 1) % 3 - 1


def flow():
    """Flow codes (0 on the edge and nodata, which take the water off the grid) and the cells in
    an order where each cell comes after the cell it drains to."""
    header, z = dem()
    nodata = header_value(header, 5)
    n, m = len(z), len(z[0])
    code = [[0] * m for _ in range(n)]
    seen = [[False] * m for _ in range(n)]
    heap, order, tie = [], [], itertools.count()
    for r in range(n):
        for c in range(m):
            if r in (0, n - 1) or c in (0, m - 1) or z[r][c] == nodata:
                seen[r][c] = True
                heapq.heappush(heap, (z[r][c], next(tie), r, c))
    while heap:
        level, _, r, c = heapq.heappop(heap)
        if code[r][c]:
            order.append((r, c))
        for dr in (-1, 0, 1):
            for dc in (-1, 0, 1):
                rr, cc = r + dr, c + dc
                if 0 <= rr < n and 0 <= cc < m and not seen[rr][cc]:
                    seen[rr][cc] = True
                    code[rr][cc] = 5 - 3 * dr - dc
                    heapq.heappush(heap, (max(level, z[rr][cc]), next(tie), rr, cc))
    return header, z, code, order


def areas(code, order):
    """Upstream area of every cell in cells, itself included."""
    area = [[1] * len(code[0]) for _ in code]
    for r, c in reversed(order):
        dr, dc = down(r, c, code[r][c])
        area[dr][dc] += area[r][c]
    return area


def read_numbers(name):
    with open(find(name)) as f:
        return f.read().split()


def network(header, code, area):
    """Channel cells: an upstream area of at least csa hectares (csa.inp), less source channels
    shorter than mscl metres."""
    csa, mscl = (float(v) for v in read_numbers("csa.inp")[1:3])
    size = header_value(header, 4)
    chan = [[bool(code[r][c]) and area[r][c] * size * size / 10000 >= csa for c in range(len(code[0]))]
            for r in range(len(code))]
    for link in links(chan, code):
        if inflows(chan, code, *link[0]) == 0 and length(link, code) * size < mscl:
            for r, c in link:
                chan[r][c] = False
    return chan


def inflows(chan, code, r, c):
    return sum(1 for dr in (-1, 0, 1) for dc in (-1, 0, 1)
               if (dr or dc) and 0 <= r + dr < len(chan) and 0 <= c + dc < len(chan[0])
               and chan[r + dr][c + dc] and down(r + dr, c + dc, code[r + dr][c + dc]) == (r, c))


def links(chan, code, outlet=None):
    """Channel links from a source or a junction down to the cell before the next junction, the
    grid's edge or the outlet."""
    found = []
    for r in range(len(chan)):
        for c in range(len(chan[0])):
            if chan[r][c] and inflows(chan, code, r, c) != 1:
                link = [(r, c)]
                while link[-1] != outlet:
                    nr, nc = down(*link[-1], code[link[-1][0]][link[-1][1]])
                    if not (code[nr][nc] and chan[nr][nc] and inflows(chan, code, nr, nc) == 1):
                        break
                    link.append((nr, nc))
                found.append(link)
    return found


def length(link, code):
    """Length in cells from the link's first cell to the cell below its last."""
    return sum(1.41 if code[r][c] % 2 else 1.0 for r, c in link)


def write_ints(name, header, rows):
    write_grid(name, header, [[int(v) for v in row] for row in rows])


def ints(name):
    header, rows = read_grid(name)
    return header, [[int(v) for v in row] for row in rows]


def watershed(code, outlet):
    """1 on the cells whose flow passes through the outlet, else 0."""
    inside = {outlet: 1}

    def reaches(cell):
        path = []
        while cell not in inside and code[cell[0]][cell[1]]:
            path.append(cell)
            cell = down(*cell, code[cell[0]][cell[1]])
        for p in path:
            inside[p] = inside.get(cell, 0)
        return inside.get(cell, 0)

    return [[reaches((r, c)) for c in range(len(code[0]))] for r in range(len(code))]


def outlet_of(bound, code):
    for r, row in enumerate(bound):
        for c, b in enumerate(row):
            if b:
                dr, dc = down(r, c, code[r][c])
                if not bound[dr][dc]:
                    return r, c


def steps(code, chan, cell):
    """How many cells the flow from cell passes before it reaches a channel."""
    n = 0
    while not chan[cell[0]][cell[1]] and code[cell[0]][cell[1]]:
        cell, n = down(*cell, code[cell[0]][cell[1]]), n + 1
    return n
