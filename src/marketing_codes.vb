Option Compare Text

Imports System.IO
Imports System.Text


''' <summary>
''' Holds 213 read-only OwnedId slots. Each is built in the constructor from a fixed Integer
''' identifier and a FieldKind, and every new ColumnSchema builds all of them again.
''' </summary>
Friend NotInheritable Class ColumnSchema

    Public ReadOnly ColumnSlot001 As OwnedId
    Public ReadOnly ColumnSlot002 As OwnedId
    Public ReadOnly ColumnSlot003 As OwnedId
    Public ReadOnly ColumnSlot004 As OwnedId
    Public ReadOnly ColumnSlot005 As OwnedId
    Public ReadOnly ColumnSlot006 As OwnedId
    Public ReadOnly ColumnSlot007 As OwnedId
    Public ReadOnly ColumnSlot008 As OwnedId
    Public ReadOnly ColumnSlot009 As OwnedId
    Public ReadOnly ColumnSlot010 As OwnedId
    Public ReadOnly ColumnSlot011 As OwnedId
    Public ReadOnly ColumnSlot012 As OwnedId
    Public ReadOnly ColumnSlot013 As OwnedId
    Public ReadOnly ColumnSlot014 As OwnedId
    Public ReadOnly ColumnSlot015 As OwnedId
    Public ReadOnly ColumnSlot016 As OwnedId
    Public ReadOnly ColumnSlot017 As OwnedId
    Public ReadOnly ColumnSlot018 As OwnedId
    Public ReadOnly ColumnSlot019 As OwnedId
    Public ReadOnly ColumnSlot020 As OwnedId
    Public ReadOnly ColumnSlot021 As OwnedId
    Public ReadOnly ColumnSlot022 As OwnedId
    Public ReadOnly ColumnSlot023 As OwnedId
    Public ReadOnly ColumnSlot024 As OwnedId
    Public ReadOnly ColumnSlot025 As OwnedId
    Public ReadOnly ColumnSlot026 As OwnedId
    Public ReadOnly ColumnSlot027 As OwnedId
    Public ReadOnly ColumnSlot028 As OwnedId
    Public ReadOnly ColumnSlot029 As OwnedId
    Public ReadOnly ColumnSlot030 As OwnedId
    Public ReadOnly ColumnSlot031 As OwnedId
    Public ReadOnly ColumnSlot032 As OwnedId
    Public ReadOnly ColumnSlot033 As OwnedId
    Public ReadOnly ColumnSlot034 As OwnedId
    Public ReadOnly ColumnSlot035 As OwnedId
    Public ReadOnly ColumnSlot036 As OwnedId
    Public ReadOnly ColumnSlot037 As OwnedId
    Public ReadOnly ColumnSlot038 As OwnedId
    Public ReadOnly ColumnSlot039 As OwnedId
    Public ReadOnly ColumnSlot040 As OwnedId
    Public ReadOnly ColumnSlot041 As OwnedId
    Public ReadOnly ColumnSlot042 As OwnedId
    Public ReadOnly ColumnSlot043 As OwnedId
    Public ReadOnly ColumnSlot044 As OwnedId
    Public ReadOnly ColumnSlot045 As OwnedId
    Public ReadOnly ColumnSlot046 As OwnedId
    Public ReadOnly ColumnSlot047 As OwnedId
    Public ReadOnly ColumnSlot048 As OwnedId
    Public ReadOnly ColumnSlot049 As OwnedId
    Public ReadOnly ColumnSlot050 As OwnedId
    Public ReadOnly ColumnSlot051 As OwnedId
    Public ReadOnly ColumnSlot052 As OwnedId
    Public ReadOnly ColumnSlot053 As OwnedId
    Public ReadOnly ColumnSlot054 As OwnedId
    Public ReadOnly ColumnSlot055 As OwnedId
    Public ReadOnly ColumnSlot056 As OwnedId
    Public ReadOnly ColumnSlot057 As OwnedId
    Public ReadOnly ColumnSlot058 As OwnedId
    Public ReadOnly ColumnSlot059 As OwnedId
    Public ReadOnly ColumnSlot060 As OwnedId
    Public ReadOnly ColumnSlot061 As OwnedId
    Public ReadOnly ColumnSlot062 As OwnedId
    Public ReadOnly ColumnSlot063 As OwnedId
    Public ReadOnly ColumnSlot064 As OwnedId
    Public ReadOnly ColumnSlot065 As OwnedId
    Public ReadOnly ColumnSlot066 As OwnedId
    Public ReadOnly ColumnSlot067 As OwnedId
    Public ReadOnly ColumnSlot068 As OwnedId
    Public ReadOnly ColumnSlot069 As OwnedId
    Public ReadOnly ColumnSlot070 As OwnedId
    Public ReadOnly ColumnSlot071 As OwnedId
    Public ReadOnly ColumnSlot072 As OwnedId
    Public ReadOnly ColumnSlot073 As OwnedId
    Public ReadOnly ColumnSlot074 As OwnedId
    Public ReadOnly ColumnSlot075 As OwnedId
    Public ReadOnly ColumnSlot076 As OwnedId
    Public ReadOnly ColumnSlot077 As OwnedId
    Public ReadOnly ColumnSlot078 As OwnedId
    Public ReadOnly ColumnSlot079 As OwnedId
    Public ReadOnly ColumnSlot080 As OwnedId
    Public ReadOnly ColumnSlot081 As OwnedId
    Public ReadOnly ColumnSlot082 As OwnedId
    Public ReadOnly ColumnSlot083 As OwnedId
    Public ReadOnly ColumnSlot084 As OwnedId
    Public ReadOnly ColumnSlot085 As OwnedId
    Public ReadOnly ColumnSlot086 As OwnedId
    Public ReadOnly ColumnSlot087 As OwnedId
    Public ReadOnly ColumnSlot088 As OwnedId
    Public ReadOnly ColumnSlot089 As OwnedId
    Public ReadOnly ColumnSlot090 As OwnedId
    Public ReadOnly ColumnSlot091 As OwnedId
    Public ReadOnly ColumnSlot092 As OwnedId
    Public ReadOnly ColumnSlot093 As OwnedId
    Public ReadOnly ColumnSlot094 As OwnedId
    Public ReadOnly ColumnSlot095 As OwnedId
    Public ReadOnly ColumnSlot096 As OwnedId
    Public ReadOnly ColumnSlot097 As OwnedId
    Public ReadOnly ColumnSlot098 As OwnedId
    Public ReadOnly ColumnSlot099 As OwnedId
    Public ReadOnly ColumnSlot100 As OwnedId
    Public ReadOnly ColumnSlot101 As OwnedId
    Public ReadOnly ColumnSlot102 As OwnedId
    Public ReadOnly ColumnSlot103 As OwnedId
    Public ReadOnly ColumnSlot104 As OwnedId
    Public ReadOnly ColumnSlot105 As OwnedId
    Public ReadOnly ColumnSlot106 As OwnedId
    Public ReadOnly ColumnSlot107 As OwnedId
    Public ReadOnly ColumnSlot108 As OwnedId
    Public ReadOnly ColumnSlot109 As OwnedId
    Public ReadOnly ColumnSlot110 As OwnedId
    Public ReadOnly ColumnSlot111 As OwnedId
    Public ReadOnly ColumnSlot112 As OwnedId
    Public ReadOnly ColumnSlot113 As OwnedId
    Public ReadOnly ColumnSlot114 As OwnedId
    Public ReadOnly ColumnSlot115 As OwnedId
    Public ReadOnly ColumnSlot116 As OwnedId
    Public ReadOnly ColumnSlot117 As OwnedId
    Public ReadOnly ColumnSlot118 As OwnedId
    Public ReadOnly ColumnSlot119 As OwnedId
    Public ReadOnly ColumnSlot120 As OwnedId
    Public ReadOnly ColumnSlot121 As OwnedId
    Public ReadOnly ColumnSlot122 As OwnedId
    Public ReadOnly ColumnSlot123 As OwnedId
    Public ReadOnly ColumnSlot124 As OwnedId
    Public ReadOnly ColumnSlot125 As OwnedId
    Public ReadOnly ColumnSlot126 As OwnedId
    Public ReadOnly ColumnSlot127 As OwnedId
    Public ReadOnly ColumnSlot128 As OwnedId
    Public ReadOnly ColumnSlot129 As OwnedId
    Public ReadOnly ColumnSlot130 As OwnedId
    Public ReadOnly ColumnSlot131 As OwnedId
    Public ReadOnly ColumnSlot132 As OwnedId
    Public ReadOnly ColumnSlot133 As OwnedId
    Public ReadOnly ColumnSlot134 As OwnedId
    Public ReadOnly ColumnSlot135 As OwnedId
    Public ReadOnly ColumnSlot136 As OwnedId
    Public ReadOnly ColumnSlot137 As OwnedId
    Public ReadOnly ColumnSlot138 As OwnedId
    Public ReadOnly ColumnSlot139 As OwnedId
    Public ReadOnly ColumnSlot140 As OwnedId
    Public ReadOnly ColumnSlot141 As OwnedId
    Public ReadOnly ColumnSlot142 As OwnedId
    Public ReadOnly ColumnSlot143 As OwnedId
    Public ReadOnly ColumnSlot144 As OwnedId
    Public ReadOnly ColumnSlot145 As OwnedId
    Public ReadOnly ColumnSlot146 As OwnedId
    Public ReadOnly ColumnSlot147 As OwnedId
    Public ReadOnly ColumnSlot148 As OwnedId
    Public ReadOnly ColumnSlot149 As OwnedId
    Public ReadOnly ColumnSlot150 As OwnedId
    Public ReadOnly ColumnSlot151 As OwnedId
    Public ReadOnly ColumnSlot152 As OwnedId
    Public ReadOnly ColumnSlot153 As OwnedId
    Public ReadOnly ColumnSlot154 As OwnedId
    Public ReadOnly ColumnSlot155 As OwnedId
    Public ReadOnly ColumnSlot156 As OwnedId
    Public ReadOnly ColumnSlot157 As OwnedId
    Public ReadOnly ColumnSlot158 As OwnedId
    Public ReadOnly ColumnSlot159 As OwnedId
    Public ReadOnly ColumnSlot160 As OwnedId
    Public ReadOnly ColumnSlot161 As OwnedId
    Public ReadOnly ColumnSlot162 As OwnedId
    Public ReadOnly ColumnSlot163 As OwnedId
    Public ReadOnly ColumnSlot164 As OwnedId
    Public ReadOnly ColumnSlot165 As OwnedId
    Public ReadOnly ColumnSlot166 As OwnedId
    Public ReadOnly ColumnSlot167 As OwnedId
    Public ReadOnly ColumnSlot168 As OwnedId
    Public ReadOnly ColumnSlot169 As OwnedId
    Public ReadOnly ColumnSlot170 As OwnedId
    Public ReadOnly ColumnSlot171 As OwnedId
    Public ReadOnly ColumnSlot172 As OwnedId
    Public ReadOnly ColumnSlot173 As OwnedId
    Public ReadOnly ColumnSlot174 As OwnedId
    Public ReadOnly ColumnSlot175 As OwnedId
    Public ReadOnly ColumnSlot176 As OwnedId
    Public ReadOnly ColumnSlot177 As OwnedId
    Public ReadOnly ColumnSlot178 As OwnedId
    Public ReadOnly ColumnSlot179 As OwnedId
    Public ReadOnly ColumnSlot180 As OwnedId
    Public ReadOnly ColumnSlot181 As OwnedId
    Public ReadOnly ColumnSlot182 As OwnedId
    Public ReadOnly ColumnSlot183 As OwnedId
    Public ReadOnly ColumnSlot184 As OwnedId
    Public ReadOnly ColumnSlot185 As OwnedId
    Public ReadOnly ColumnSlot186 As OwnedId
    Public ReadOnly ColumnSlot187 As OwnedId
    Public ReadOnly ColumnSlot188 As OwnedId
    Public ReadOnly ColumnSlot189 As OwnedId
    Public ReadOnly ColumnSlot190 As OwnedId
    Public ReadOnly ColumnSlot191 As OwnedId
    Public ReadOnly ColumnSlot192 As OwnedId
    Public ReadOnly ColumnSlot193 As OwnedId
    Public ReadOnly ColumnSlot194 As OwnedId
    Public ReadOnly ColumnSlot195 As OwnedId
    Public ReadOnly ColumnSlot196 As OwnedId
    Public ReadOnly ColumnSlot197 As OwnedId
    Public ReadOnly ColumnSlot198 As OwnedId
    Public ReadOnly ColumnSlot199 As OwnedId
    Public ReadOnly ColumnSlot200 As OwnedId
    Public ReadOnly ColumnSlot201 As OwnedId
    Public ReadOnly ColumnSlot202 As OwnedId
    Public ReadOnly ColumnSlot203 As OwnedId
    Public ReadOnly ColumnSlot204 As OwnedId
    Public ReadOnly ColumnSlot205 As OwnedId
    Public ReadOnly ColumnSlot206 As OwnedId
    Public ReadOnly ColumnSlot207 As OwnedId
    Public ReadOnly ColumnSlot208 As OwnedId
    Public ReadOnly ColumnSlot209 As OwnedId
    Public ReadOnly ColumnSlot210 As OwnedId
    Public ReadOnly ColumnSlot211 As OwnedId
    Public ReadOnly ColumnSlot212 As OwnedId
    Public ReadOnly ColumnSlot213 As OwnedId

    Public Sub New()
        ' Slots are assigned out of numeric order. A slot left out of this list keeps its default
        ' value, because a ReadOnly field can be set only at its declaration or in a constructor.
        ' CType turns each integer into FieldKind without checking that the enum defines that
        ' value.
        ColumnSlot097 = New OwnedId(-1654892807, CType(5, FieldKind))
        ColumnSlot052 = New OwnedId(-2087711751, CType(5, FieldKind))
        ColumnSlot178 = New OwnedId(1048536168, CType(0, FieldKind))
        ColumnSlot075 = New OwnedId(-1425416478, CType(0, FieldKind))
        ColumnSlot089 = New OwnedId(-709476150, CType(5, FieldKind))
        ColumnSlot151 = New OwnedId(1771310566, CType(5, FieldKind))
        ColumnSlot081 = New OwnedId(638549753, CType(5, FieldKind))
        ColumnSlot156 = New OwnedId(817710684, CType(5, FieldKind))
        ColumnSlot194 = New OwnedId(394931327, CType(13, FieldKind))
        ColumnSlot063 = New OwnedId(1249312433, CType(5, FieldKind))
        ColumnSlot191 = New OwnedId(569689650, CType(5, FieldKind))
        ColumnSlot210 = New OwnedId(-1107407755, CType(5, FieldKind))
        ColumnSlot042 = New OwnedId(1366558411, CType(5, FieldKind))
        ColumnSlot166 = New OwnedId(395807745, CType(1, FieldKind))
        ColumnSlot188 = New OwnedId(-1317193725, CType(5, FieldKind))
        ColumnSlot124 = New OwnedId(1649161332, CType(5, FieldKind))
        ColumnSlot198 = New OwnedId(-174737993, CType(5, FieldKind))
        ColumnSlot009 = New OwnedId(-256613470, CType(5, FieldKind))
        ColumnSlot008 = New OwnedId(1709629876, CType(13, FieldKind))
        ColumnSlot102 = New OwnedId(378795087, CType(4, FieldKind))
        ColumnSlot064 = New OwnedId(-712062587, CType(4, FieldKind))
        ColumnSlot149 = New OwnedId(-1257147626, CType(14, FieldKind))
        ColumnSlot040 = New OwnedId(-2073950377, CType(16, FieldKind))
        ColumnSlot119 = New OwnedId(213976029, CType(5, FieldKind))
        ColumnSlot165 = New OwnedId(-1678618901, CType(0, FieldKind))
        ColumnSlot120 = New OwnedId(440179510, CType(5, FieldKind))
        ColumnSlot132 = New OwnedId(1686101536, CType(5, FieldKind))
        ColumnSlot016 = New OwnedId(874961461, CType(12, FieldKind))
        ColumnSlot007 = New OwnedId(871373729, CType(5, FieldKind))
        ColumnSlot195 = New OwnedId(-1135051292, CType(5, FieldKind))
        ColumnSlot086 = New OwnedId(1148453656, CType(5, FieldKind))
        ColumnSlot099 = New OwnedId(-1698519821, CType(1, FieldKind))
        ColumnSlot141 = New OwnedId(1357175911, CType(13, FieldKind))
        ColumnSlot084 = New OwnedId(-1822781253, CType(5, FieldKind))
        ColumnSlot078 = New OwnedId(1013872767, CType(5, FieldKind))
        ColumnSlot047 = New OwnedId(1080620847, CType(5, FieldKind))
        ColumnSlot076 = New OwnedId(-396229333, CType(5, FieldKind))
        ColumnSlot015 = New OwnedId(579495233, CType(13, FieldKind))
        ColumnSlot138 = New OwnedId(668990284, CType(5, FieldKind))
        ColumnSlot013 = New OwnedId(822430966, CType(5, FieldKind))
        ColumnSlot170 = New OwnedId(2094206882, CType(0, FieldKind))
        ColumnSlot201 = New OwnedId(838929275, CType(5, FieldKind))
        ColumnSlot020 = New OwnedId(-1973578735, CType(5, FieldKind))
        ColumnSlot212 = New OwnedId(671902885, CType(5, FieldKind))
        ColumnSlot137 = New OwnedId(1852391035, CType(17, FieldKind))
        ColumnSlot098 = New OwnedId(234561915, CType(5, FieldKind))
        ColumnSlot164 = New OwnedId(-1794375284, CType(5, FieldKind))
        ColumnSlot055 = New OwnedId(-2051630740, CType(13, FieldKind))
        ColumnSlot011 = New OwnedId(-887024932, CType(2, FieldKind))
        ColumnSlot205 = New OwnedId(-568467335, CType(0, FieldKind))
        ColumnSlot209 = New OwnedId(-943744111, CType(1, FieldKind))
        ColumnSlot204 = New OwnedId(270563804, CType(4, FieldKind))
        ColumnSlot006 = New OwnedId(1698989558, CType(5, FieldKind))
        ColumnSlot026 = New OwnedId(1617452956, CType(7, FieldKind))
        ColumnSlot129 = New OwnedId(570595987, CType(5, FieldKind))
        ColumnSlot087 = New OwnedId(-1428517430, CType(5, FieldKind))
        ColumnSlot001 = New OwnedId(277688966, CType(0, FieldKind))
        ColumnSlot049 = New OwnedId(-1077134379, CType(5, FieldKind))
        ColumnSlot032 = New OwnedId(-433948438, CType(5, FieldKind))
        ColumnSlot023 = New OwnedId(-239391147, CType(13, FieldKind))
        ColumnSlot093 = New OwnedId(190944714, CType(3, FieldKind))
        ColumnSlot179 = New OwnedId(-990758492, CType(5, FieldKind))
        ColumnSlot152 = New OwnedId(838053561, CType(5, FieldKind))
        ColumnSlot160 = New OwnedId(179348252, CType(5, FieldKind))
        ColumnSlot024 = New OwnedId(-1022533162, CType(5, FieldKind))
        ColumnSlot150 = New OwnedId(-1142242906, CType(5, FieldKind))
        ColumnSlot143 = New OwnedId(-569574795, CType(5, FieldKind))
        ColumnSlot071 = New OwnedId(-792044354, CType(5, FieldKind))
        ColumnSlot058 = New OwnedId(2010424856, CType(5, FieldKind))
        ColumnSlot091 = New OwnedId(-784580771, CType(5, FieldKind))
        ColumnSlot196 = New OwnedId(-919938410, CType(0, FieldKind))
        ColumnSlot169 = New OwnedId(1725915645, CType(5, FieldKind))
        ColumnSlot187 = New OwnedId(-2105825603, CType(14, FieldKind))
        ColumnSlot131 = New OwnedId(-1795416333, CType(5, FieldKind))
        ColumnSlot207 = New OwnedId(-1911641139, CType(5, FieldKind))
        ColumnSlot014 = New OwnedId(-358396081, CType(13, FieldKind))
        ColumnSlot044 = New OwnedId(-844778603, CType(5, FieldKind))
        ColumnSlot202 = New OwnedId(1191653305, CType(5, FieldKind))
        ColumnSlot060 = New OwnedId(-1219210479, CType(5, FieldKind))
        ColumnSlot028 = New OwnedId(471361620, CType(5, FieldKind))
        ColumnSlot197 = New OwnedId(-2009272287, CType(5, FieldKind))
        ColumnSlot017 = New OwnedId(2047926160, CType(5, FieldKind))
        ColumnSlot184 = New OwnedId(-1209606076, CType(5, FieldKind))
        ColumnSlot157 = New OwnedId(-1667867697, CType(5, FieldKind))
        ColumnSlot003 = New OwnedId(2119515075, CType(5, FieldKind))
        ColumnSlot140 = New OwnedId(1153542570, CType(5, FieldKind))
        ColumnSlot059 = New OwnedId(1852829335, CType(5, FieldKind))
        ColumnSlot095 = New OwnedId(508038842, CType(5, FieldKind))
        ColumnSlot172 = New OwnedId(1729601926, CType(10, FieldKind))
        ColumnSlot010 = New OwnedId(453389927, CType(5, FieldKind))
        ColumnSlot100 = New OwnedId(1270224104, CType(5, FieldKind))
        ColumnSlot088 = New OwnedId(-1794662621, CType(0, FieldKind))
        ColumnSlot039 = New OwnedId(-551731977, CType(18, FieldKind))
        ColumnSlot077 = New OwnedId(-1937172616, CType(5, FieldKind))
        ColumnSlot034 = New OwnedId(-1640563740, CType(5, FieldKind))
        ColumnSlot092 = New OwnedId(277690801, CType(13, FieldKind))
        ColumnSlot053 = New OwnedId(381929600, CType(5, FieldKind))
        ColumnSlot175 = New OwnedId(1195190583, CType(5, FieldKind))
        ColumnSlot068 = New OwnedId(988107030, CType(5, FieldKind))
        ColumnSlot083 = New OwnedId(121943515, CType(5, FieldKind))
        ColumnSlot189 = New OwnedId(-557149161, CType(5, FieldKind))
        ColumnSlot029 = New OwnedId(245744489, CType(4, FieldKind))
        ColumnSlot133 = New OwnedId(-2017365619, CType(5, FieldKind))
        ColumnSlot200 = New OwnedId(1966417952, CType(13, FieldKind))
        ColumnSlot206 = New OwnedId(-1528985608, CType(5, FieldKind))
        ColumnSlot109 = New OwnedId(-1480659158, CType(5, FieldKind))
        ColumnSlot030 = New OwnedId(-2139215364, CType(5, FieldKind))
        ColumnSlot167 = New OwnedId(116632840, CType(0, FieldKind))
        ColumnSlot126 = New OwnedId(1860652374, CType(14, FieldKind))
        ColumnSlot144 = New OwnedId(1032697108, CType(5, FieldKind))
        ColumnSlot110 = New OwnedId(-189141881, CType(5, FieldKind))
        ColumnSlot021 = New OwnedId(-1673899149, CType(5, FieldKind))
        ColumnSlot193 = New OwnedId(-1883523193, CType(5, FieldKind))
        ColumnSlot145 = New OwnedId(-1717186140, CType(5, FieldKind))
        ColumnSlot111 = New OwnedId(-1099238206, CType(14, FieldKind))
        ColumnSlot070 = New OwnedId(-121122934, CType(4, FieldKind))
        ColumnSlot203 = New OwnedId(-671272347, CType(5, FieldKind))
        ColumnSlot035 = New OwnedId(386754663, CType(5, FieldKind))
        ColumnSlot108 = New OwnedId(21420597, CType(5, FieldKind))
        ColumnSlot085 = New OwnedId(1569827953, CType(5, FieldKind))
        ColumnSlot079 = New OwnedId(-1813191844, CType(5, FieldKind))
        ColumnSlot208 = New OwnedId(-974273015, CType(5, FieldKind))
        ColumnSlot107 = New OwnedId(771012573, CType(18, FieldKind))
        ColumnSlot054 = New OwnedId(-1252154677, CType(0, FieldKind))
        ColumnSlot104 = New OwnedId(1738771520, CType(5, FieldKind))
        ColumnSlot130 = New OwnedId(1072365210, CType(11, FieldKind))
        ColumnSlot082 = New OwnedId(1185422918, CType(5, FieldKind))
        ColumnSlot036 = New OwnedId(1828618520, CType(5, FieldKind))
        ColumnSlot186 = New OwnedId(-1630870081, CType(5, FieldKind))
        ColumnSlot134 = New OwnedId(1807917475, CType(1, FieldKind))
        ColumnSlot154 = New OwnedId(636581927, CType(5, FieldKind))
        ColumnSlot025 = New OwnedId(182558522, CType(13, FieldKind))
        ColumnSlot122 = New OwnedId(-29869268, CType(13, FieldKind))
        ColumnSlot072 = New OwnedId(153681431, CType(5, FieldKind))
        ColumnSlot056 = New OwnedId(1290430254, CType(5, FieldKind))
        ColumnSlot022 = New OwnedId(620267525, CType(13, FieldKind))
        ColumnSlot101 = New OwnedId(-401891887, CType(5, FieldKind))
        ColumnSlot117 = New OwnedId(-1749750356, CType(5, FieldKind))
        ColumnSlot139 = New OwnedId(1653377629, CType(5, FieldKind))
        ColumnSlot094 = New OwnedId(880748909, CType(13, FieldKind))
        ColumnSlot183 = New OwnedId(-633967080, CType(5, FieldKind))
        ColumnSlot176 = New OwnedId(1507423433, CType(5, FieldKind))
        ColumnSlot018 = New OwnedId(-591487631, CType(0, FieldKind))
        ColumnSlot173 = New OwnedId(497605908, CType(5, FieldKind))
        ColumnSlot123 = New OwnedId(-1817910000, CType(5, FieldKind))
        ColumnSlot148 = New OwnedId(-1146486183, CType(13, FieldKind))
        ColumnSlot012 = New OwnedId(1767634401, CType(13, FieldKind))
        ColumnSlot161 = New OwnedId(1937078569, CType(18, FieldKind))
        ColumnSlot115 = New OwnedId(-965476123, CType(5, FieldKind))
        ColumnSlot199 = New OwnedId(-1443477644, CType(5, FieldKind))
        ColumnSlot105 = New OwnedId(676083847, CType(5, FieldKind))
        ColumnSlot061 = New OwnedId(-1586339402, CType(5, FieldKind))
        ColumnSlot113 = New OwnedId(1361979260, CType(5, FieldKind))
        ColumnSlot146 = New OwnedId(-1694767978, CType(5, FieldKind))
        ColumnSlot041 = New OwnedId(322390530, CType(5, FieldKind))
        ColumnSlot106 = New OwnedId(563855242, CType(5, FieldKind))
        ColumnSlot048 = New OwnedId(52881991, CType(5, FieldKind))
        ColumnSlot050 = New OwnedId(-1004188635, CType(9, FieldKind))
        ColumnSlot168 = New OwnedId(1486497308, CType(5, FieldKind))
        ColumnSlot027 = New OwnedId(1166287450, CType(13, FieldKind))
        ColumnSlot051 = New OwnedId(-433536587, CType(5, FieldKind))
        ColumnSlot142 = New OwnedId(536886974, CType(5, FieldKind))
        ColumnSlot118 = New OwnedId(1209910380, CType(5, FieldKind))
        ColumnSlot180 = New OwnedId(-37980545, CType(19, FieldKind))
        ColumnSlot182 = New OwnedId(1055146625, CType(5, FieldKind))
        ColumnSlot181 = New OwnedId(-440614720, CType(0, FieldKind))
        ColumnSlot163 = New OwnedId(1721740539, CType(5, FieldKind))
        ColumnSlot096 = New OwnedId(-1251402065, CType(5, FieldKind))
        ColumnSlot038 = New OwnedId(-248059379, CType(18, FieldKind))
        ColumnSlot171 = New OwnedId(1729326520, CType(1, FieldKind))
        ColumnSlot121 = New OwnedId(-575137028, CType(5, FieldKind))
        ColumnSlot069 = New OwnedId(1973294749, CType(5, FieldKind))
        ColumnSlot043 = New OwnedId(-2141216771, CType(13, FieldKind))
        ColumnSlot147 = New OwnedId(-734286011, CType(5, FieldKind))
        ColumnSlot090 = New OwnedId(1237000497, CType(14, FieldKind))
        ColumnSlot116 = New OwnedId(-720982295, CType(18, FieldKind))
        ColumnSlot062 = New OwnedId(-1543463270, CType(5, FieldKind))
        ColumnSlot067 = New OwnedId(371984002, CType(5, FieldKind))
        ColumnSlot045 = New OwnedId(809014299, CType(5, FieldKind))
        ColumnSlot103 = New OwnedId(854865695, CType(5, FieldKind))
        ColumnSlot005 = New OwnedId(-803558591, CType(5, FieldKind))
        ColumnSlot128 = New OwnedId(-1370222971, CType(5, FieldKind))
        ColumnSlot002 = New OwnedId(1535112173, CType(5, FieldKind))
        ColumnSlot213 = New OwnedId(61286885, CType(5, FieldKind))
        ColumnSlot031 = New OwnedId(-1040309171, CType(5, FieldKind))
        ColumnSlot158 = New OwnedId(-762627038, CType(5, FieldKind))
        ColumnSlot127 = New OwnedId(991069982, CType(5, FieldKind))
        ColumnSlot019 = New OwnedId(-1181522082, CType(0, FieldKind))
        ColumnSlot033 = New OwnedId(1955928201, CType(5, FieldKind))
        ColumnSlot159 = New OwnedId(731701392, CType(4, FieldKind))
        ColumnSlot155 = New OwnedId(-512404044, CType(5, FieldKind))
        ColumnSlot004 = New OwnedId(1256407233, CType(5, FieldKind))
        ColumnSlot057 = New OwnedId(20509243, CType(5, FieldKind))
        ColumnSlot174 = New OwnedId(259519190, CType(5, FieldKind))
        ColumnSlot177 = New OwnedId(-1733711754, CType(18, FieldKind))
        ColumnSlot192 = New OwnedId(444307202, CType(0, FieldKind))
        ColumnSlot112 = New OwnedId(1049353772, CType(5, FieldKind))
        ColumnSlot153 = New OwnedId(-75264953, CType(5, FieldKind))
        ColumnSlot190 = New OwnedId(-1816839499, CType(16, FieldKind))
        ColumnSlot162 = New OwnedId(-126178970, CType(5, FieldKind))
        ColumnSlot037 = New OwnedId(-712372761, CType(14, FieldKind))
        ColumnSlot125 = New OwnedId(1761703903, CType(5, FieldKind))
        ColumnSlot046 = New OwnedId(1222446423, CType(5, FieldKind))
        ColumnSlot073 = New OwnedId(5545909, CType(5, FieldKind))
        ColumnSlot065 = New OwnedId(2106511195, CType(5, FieldKind))
        ColumnSlot080 = New OwnedId(-675920710, CType(5, FieldKind))
        ColumnSlot066 = New OwnedId(-1709018276, CType(5, FieldKind))
        ColumnSlot135 = New OwnedId(-323491552, CType(5, FieldKind))
        ColumnSlot136 = New OwnedId(973910541, CType(5, FieldKind))
        ColumnSlot211 = New OwnedId(-1505065558, CType(5, FieldKind))
        ColumnSlot185 = New OwnedId(-1828202161, CType(1, FieldKind))
        ColumnSlot074 = New OwnedId(600814841, CType(5, FieldKind))
        ColumnSlot114 = New OwnedId(-476158120, CType(5, FieldKind))
    End Sub

End Class


Partial Public NotInheritable Class ReportExporter2
    ''' <summary>
    ''' Each entry is tab-separated text. BuildLineReport uses only entries with at least three
    ''' fields.
    ''' </summary>
    Private lineEntries As List(Of String) = Nothing
    ''' <summary>
    ''' Each entry must contain at least one tab, because BuildSummaryText reads the second field
    ''' without checking.
    ''' </summary>
    Private summaryEntries As List(Of String) = Nothing

    Private sourceData As Utilities.DataSource

    Private baseFolder As String
    Private dataFolder As String
    Private settingValue As String
    Private firstText As String
    Private secondText As String
    Private thirdText As String

    Private sectionBuilder1 As StringBuilder
    Private sectionBuilder2 As StringBuilder
    Private sectionBuilder3 As StringBuilder
    Private sectionBuilder4 As StringBuilder
    Private sectionBuilder5 As StringBuilder
    Private sectionBuilder6 As StringBuilder
    Private sectionBuilder7 As StringBuilder
    Private sectionBuilder8 As StringBuilder
    Private sectionBuilder9 As StringBuilder
    Private sectionBuilder10 As StringBuilder
    Private sectionBuilder11 As StringBuilder

    Private reportData As DataSet

    Private headerText As String
    Private detailText As String
    Private startDate As DateTime
    Private endDate As DateTime

    Private extraText1 As String
    Private extraText2 As String
    Private extraText3 As String

    Private extraText4 As String
    Private extraText5 As String
    Private optionFlag1 As Boolean

    Private messageText As String
    Private optionFlag2 As Boolean
    Private optionFlag3 As Boolean

    ''' <summary>
    ''' The Byte range is 0 to 255. The constructor resets this to 0 after Initialize has run.
    ''' </summary>
    Private status As Byte

    Private active As Boolean = True

    Public Sub New(ByVal source As Utilities.DataSource, ByVal folderPath As String, ByVal dataPath As String, ByVal setting As String)

        sourceData = source

        firstText = String.Empty
        secondText = String.Empty
        thirdText = String.Empty
        ' Initialize gets Me before the rest of this constructor runs. At that point only the
        ' field initializers have applied: lineEntries and summaryEntries are Nothing, active is
        ' True, status is 0, and the other strings are Nothing apart from the three cleared just
        ' above. Anything Initialize writes to a field assigned further down is overwritten here,
        ' so moving this call changes what survives construction.
        Me.Initialize()

        headerText = String.Empty
        detailText = String.Empty
        startDate = DateTime.MinValue
        ' endDate is midnight of the day before construction: built at any time on day D, it holds
        ' D minus one day at 00:00. startDate at MinValue leaves the start open.
        endDate = DateTime.Today.AddDays(-1)

        ' Trim on Nothing throws NullReferenceException, so folderPath and dataPath must not be
        ' Nothing. The setting is stored untrimmed and may be Nothing.
        baseFolder = folderPath.Trim
        dataFolder = dataPath.Trim()
        ' The suffix is appended only when missing, so a path that already ends with it is not
        ' doubled. EndsWith here uses a culture-sensitive comparison, not the file's Option
        ' Compare Text.
        If Not dataFolder.EndsWith(StringTable.Lookup(-558893130)) Then
            dataFolder += StringTable.Lookup(-558893130)
        End If
        settingValue = setting
        summaryEntries = New List(Of String)()

        status = 0

        lineEntries = New List(Of String)()

        messageText = String.Empty
        optionFlag3 = False

        sectionBuilder1 = Nothing
        sectionBuilder2 = Nothing
        sectionBuilder3 = Nothing
        sectionBuilder4 = Nothing
        sectionBuilder5 = Nothing
        sectionBuilder6 = Nothing
        sectionBuilder7 = Nothing
        sectionBuilder8 = Nothing
        sectionBuilder9 = Nothing
        sectionBuilder10 = Nothing
        sectionBuilder11 = Nothing

        reportData = Nothing

    End Sub

    ''' <summary>
    ''' Returns False for both a Nothing list and an empty one. The constructor leaves the list
    ''' empty, not Nothing.
    ''' </summary>
    Public Function HasLines() As Boolean

        Return (lineEntries IsNot Nothing AndAlso lineEntries.Count > 0)

    End Function

    ''' <summary>
    ''' Returns an empty string when lineEntries is Nothing or empty.
    ''' </summary>
    Public Function BuildLineReport() As String

        Dim report As New StringBuilder

        If (lineEntries IsNot Nothing) Then

            For Each Text As String In lineEntries

                ' StringSplitOptions.None keeps empty fields, so "a" Tab Tab "c" yields three
                ' fields with an empty middle. That entry is therefore still reported.
                Dim T() As String = Text.Split(New Char() {ControlChars.Tab}, StringSplitOptions.None)
                ' Entries with fewer than three fields are skipped without notice. Fields after
                ' the third are ignored.
                If T.Length >= 3 Then
                    ' Five format arguments are passed: the looked-up text, 25 dashes, and the
                    ' three fields. A placeholder above {4} in the looked-up format throws
                    ' FormatException.
                    report.AppendFormat(StringTable.Lookup(-558897472), _
                                   StringTable.Lookup(-558897617), _
                                   String.Empty.PadLeft(25, "-"c), _
                                   T(0), _
                                   T(1), _
                                   T(2))
                End If

            Next

        End If

        Return report.ToString()

    End Function

    Public Sub Initialize()

        Dim args(0) As Object
        args(0) = Me
        ' In every dispatched call, args(0) is Me and later slots follow the parameter order. The
        ' array is passed by position, so changing the order or count of slots changes what the
        ' dispatcher receives.
        ResourceLoader.GetSharedDecryptor().Execute(ResourceLoader.GetManifestStream(), "Y7An%cHje^", args)

    End Sub

    Private Sub AddMessage(ByVal text As String, ByVal detail As String)

        Dim args(2) As Object
        args(0) = Me
        args(1) = text
        args(2) = detail
        ResourceLoader.GetSharedDecryptor().Execute(ResourceLoader.GetManifestStream(), "*Z`SMcHje^", args)

    End Sub

    Public Function BuildSummaryText() As String

        Dim s As New StringBuilder

        If (summaryEntries IsNot Nothing) Then

            For Each Text As String In summaryEntries

                Dim T() As String = Text.Split(New Char() {ControlChars.Tab}, StringSplitOptions.None)
                ' An entry with no tab splits into one field, and T(1) then throws
                ' IndexOutOfRangeException. Four arguments are passed here, so the looked-up
                ' format may use only {0} to {3}.
                s.AppendFormat(StringTable.Lookup(-558906702), StringTable.Lookup(-558897617), String.Empty.PadLeft(25, "-"c), T(0), T(1))

            Next

        End If

        Return s.ToString()

    End Function

    Public Sub Refresh()

        Dim args(0) As Object
        args(0) = Me
        ResourceLoader.GetSharedDecryptor().Execute(ResourceLoader.GetManifestStream(), "Hl12QcHje^", args)

    End Sub

    Private Sub AddMessage(ByVal text As String)

        Dim args(1) As Object
        args(0) = Me
        args(1) = text
        ResourceLoader.GetSharedDecryptor().Execute(ResourceLoader.GetManifestStream(), "K.bKncHje^", args)

    End Sub

    Public Function GetStatus() As Byte

        Return status

    End Function

    Public Sub SetStatus(ByVal value As Byte)

        Me.status = value

    End Sub


    Public Function IsActive() As Boolean

        Return active

    End Function

    Public Sub NotifyChange(ByVal kind As RecordKind, ByVal text As String)

        Dim args(2) As Object
        args(0) = Me
        args(1) = kind
        args(2) = text
        ' The doubled quote inside this literal is one quote character in the string that is
        ' passed.
        ResourceLoader.GetSharedDecryptor().Execute(ResourceLoader.GetManifestStream(), "Tu""srcHje^", args)

    End Sub

    Private Function BuildRecord1() As Record

        Dim args(0) As Object
        args(0) = Me
        ' DirectCast lets a Nothing result through as Nothing. A result of any type that is not a
        ' Record throws InvalidCastException.
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "ET,-bcHje^", args), Record)

    End Function

    Private Function BuildRecord2() As Record

        Dim args(0) As Object
        args(0) = Me
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "WJJdAcHje^", args), Record)

    End Function

    Private Function BuildRecord3() As Record

        Dim args(0) As Object
        args(0) = Me
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "6+G.^cHje^", args), Record)

    End Function

    Private Function BuildRecord4() As Record

        Dim args(0) As Object
        args(0) = Me
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "f0dd*cHje^", args), Record)

    End Function

    Private Function BuildRecord5() As Record

        Dim args(0) As Object
        args(0) = Me
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "a`>VKcHje^", args), Record)

    End Function

    Private Function BuildRecord6() As Record

        Dim args(0) As Object
        args(0) = Me
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "Z,Ol/cHje^", args), Record)

    End Function

    Private Function BuildRecord7() As Record

        Dim args(0) As Object
        args(0) = Me
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "aR.-ncHje^", args), Record)

    End Function

    Private Function BuildRecord8() As Record

        Dim args(0) As Object
        args(0) = Me
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "8bgHOcHje^", args), Record)

    End Function

    Private Function BuildRecord9() As Record

        Dim args(0) As Object
        args(0) = Me
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "P_@3&cHje^", args), Record)

    End Function

    Private Function ReadPath() As String

        Dim args(0) As Object
        args(0) = Me
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "%FEACcHje^", args), String)

    End Function

    Public Function ReadRecordAt(ByRef name As String, ByRef day As DateTime) As Record

        Dim args(2) As Object
        args(0) = Me
        args(1) = name
        args(2) = day
        ' The dispatcher and stream are fetched before the Try. A failure here skips the copy-back
        ' and leaves name and day as the caller passed them.
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            Return DirectCast(invoker.Evaluate(stream, "l>=\ecHje^", args), Record)
        Finally
            ' The Finally copies args(1) and args(2) back into the ByRef parameters whether
            ' Evaluate returns or throws, so the caller sees any change made through the array. If
            ' either slot no longer holds its declared type, this DirectCast throws
            ' InvalidCastException, and that exception replaces any exception Evaluate threw.
            name = DirectCast(args(1), String)
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    ''' <summary>
    ''' CountRecords1 to CountRecords10 share one shape and differ only in the string passed to
    ''' Evaluate. Only day is copied back, because source is ByVal.
    ''' </summary>
    Private Function CountRecords1(ByVal source As String, ByRef day As DateTime) As Integer

        Dim args(2) As Object
        args(0) = Me
        args(1) = source
        args(2) = day
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            ' DirectCast unboxes only an exact Integer. A boxed Long, Short or Decimal result
            ' throws InvalidCastException rather than being converted.
            Return DirectCast(invoker.Evaluate(stream, "L!.Z_cHje^", args), Integer)
        Finally
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    ''' <summary>
    ''' Returns the most recently written file with the same name as filePath, searching from one
    ''' folder above filePath's own folder. When no candidate is found, or the search fails, the
    ''' input path comes back unchanged.
    ''' </summary>
    Private Function FindNewestFile(ByVal filePath As String) As String

        Dim result As String = filePath
        Try
            Dim newestPath As String = String.Empty
            Dim newestTime As DateTime = #1/1/1980#
            ' For C:\data\in\x.txt this searches C:\data and all its subfolders, so sibling
            ' folders of "in" are searched too. A path with no folder part makes GetParent throw
            ' on the empty string. A folder at a drive root has a Nothing parent. Both cases end
            ' in the outer Catch.
            Dim parentFolder As String = Directory.GetParent(Path.GetDirectoryName(filePath)).FullName
            Dim fileName As String = Path.GetFileName(filePath)
            ' The file name is used as a search pattern, so a * or ? in it matches other names.
            ' One unreadable subfolder makes GetFiles throw for the whole search, and the input
            ' path is then returned.
            For Each candidate As String In Directory.GetFiles(parentFolder, fileName, SearchOption.AllDirectories)
                ' A failure on one candidate skips only that file.
                Try
                    Dim info As New FileInfo(candidate)
                    ' The comparison is strictly greater, so among files with equal write times
                    ' the first one enumerated wins. A file written at or before the 1980 start
                    ' value is never chosen. DateTime.Compare ignores Kind, so the UTC times are
                    ' compared directly with the start value's ticks.
                    If DateTime.Compare(info.LastWriteTimeUtc, newestTime) > 0 Then
                        newestTime = info.LastWriteTimeUtc
                        newestPath = candidate
                    End If
                Catch ex As Exception
                End Try
            Next
            ' The original path is returned even when no file exists at it.
            If newestPath <> String.Empty Then
                result = newestPath
            End If
        Catch ex As Exception
            result = filePath
        End Try
        Return result

    End Function

    Private Function CountRecords2(ByVal source As String, ByRef day As DateTime) As Integer

        Dim args(2) As Object
        args(0) = Me
        args(1) = source
        args(2) = day
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            Return DirectCast(invoker.Evaluate(stream, "*VIV!cHje^", args), Integer)
        Finally
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    Private Function CountRecords3(ByVal source As String, ByRef day As DateTime) As Integer

        Dim args(2) As Object
        args(0) = Me
        args(1) = source
        args(2) = day
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            Return DirectCast(invoker.Evaluate(stream, "&!tJ_cHje^", args), Integer)
        Finally
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    Private Function CountRecords4(ByVal source As String, ByRef day As DateTime) As Integer

        Dim args(2) As Object
        args(0) = Me
        args(1) = source
        args(2) = day
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            Return DirectCast(invoker.Evaluate(stream, "]<oc)cHje^", args), Integer)
        Finally
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    Private Function CountRecords5(ByVal source As String, ByRef day As DateTime) As Integer

        Dim args(2) As Object
        args(0) = Me
        args(1) = source
        args(2) = day
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            Return DirectCast(invoker.Evaluate(stream, "_IC^3cHje^", args), Integer)
        Finally
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    Private Function CountRecords6(ByVal source As String, ByRef day As DateTime) As Integer

        Dim args(2) As Object
        args(0) = Me
        args(1) = source
        args(2) = day
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            Return DirectCast(invoker.Evaluate(stream, "^+daRcHje^", args), Integer)
        Finally
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    Private Function CountRecords7(ByVal source As String, ByRef day As DateTime) As Integer

        Dim args(2) As Object
        args(0) = Me
        args(1) = source
        args(2) = day
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            Return DirectCast(invoker.Evaluate(stream, "SKGqrcHje^", args), Integer)
        Finally
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    Private Function CountRecords8(ByVal source As String, ByRef day As DateTime) As Integer

        Dim args(2) As Object
        args(0) = Me
        args(1) = source
        args(2) = day
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            Return DirectCast(invoker.Evaluate(stream, "WB82EcHje^", args), Integer)
        Finally
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    Private Function CountRecords9(ByVal source As String, ByRef day As DateTime) As Integer

        Dim args(2) As Object
        args(0) = Me
        args(1) = source
        args(2) = day
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            Return DirectCast(invoker.Evaluate(stream, "RE`jscHje^", args), Integer)
        Finally
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    Private Function CountRecords10(ByVal source As String, ByRef day As DateTime) As Integer

        Dim args(2) As Object
        args(0) = Me
        args(1) = source
        args(2) = day
        Dim invoker As Dispatcher = ResourceLoader.GetSharedDecryptor()
        Dim stream As Stream = ResourceLoader.GetManifestStream()
        Try
            Return DirectCast(invoker.Evaluate(stream, "q7atocHje^", args), Integer)
        Finally
            day = DirectCast(args(2), DateTime)
        End Try

    End Function

    Public Function ReadName() As String

        Dim args(0) As Object
        args(0) = Me
        Return DirectCast(ResourceLoader.GetSharedDecryptor().Evaluate(ResourceLoader.GetManifestStream(), "&%'[+cHje^", args), String)

    End Function

    Partial Private NotInheritable Class EntryRecord
        Private entryName As String
        Private entryCode As String
        Private entryType As Byte
        Private entryState As Byte

        Public Sub New()
            SetFirst(String.Empty)
            SetSecond(String.Empty)
            SetFirst(CByte(0))
            SetSecond(CByte(0))
        End Sub
    End Class

    Private NotInheritable Class LineItem
        Private lineNumber As Integer
        Private lineText As String
        Private lineAmount As Decimal

        ''' <summary>
        ''' Leaves lineNumber at 0, lineAmount at 0D and lineText at Nothing, not an empty string.
        ''' </summary>
        Public Sub New()
        End Sub
    End Class

    Partial Private NotInheritable Class SummaryRecord
        Private recordCount As Integer
        Private firstAmount As Decimal
        Private secondAmount As Decimal
        Private thirdAmount As Decimal
        Private fourthAmount As Decimal
        Private firstLabel As String
        Private secondLabel As String
        Private thirdLabel As String

        Public Sub New()
            SetFirst(Decimal.Zero)
            SetSecond(Decimal.Zero)
            SetThird(Decimal.Zero)
            SetFourth(Decimal.Zero)
            SetFirst(String.Empty)
            SetSecond(String.Empty)
            SetThird(String.Empty)
        End Sub
    End Class

End Class
